/*
 * Stand-in for the few kernel32/advapi32 calls of 029 (MemoryMappedCache) when it runs under
 * Mono on Linux, where those Windows DLLs can't be had. MemoryMappedCache.dll.config maps the DLL
 * names to this library. Named file mappings are POSIX shared memory objects; named mutexes
 * are owned by one thread at a time, re-entered by their owner, and locked between processes
 * with flock on a file beside the shared memory. The security descriptor calls have nothing to
 * set on Linux: the objects are created readable and writable by every local user, as a null
 * DACL allows.
 */
#define _GNU_SOURCE
#include <errno.h>
#include <fcntl.h>
#include <pthread.h>
#include <stdint.h>
#include <stdio.h>
#include <string.h>
#include <sys/file.h>
#include <sys/mman.h>
#include <sys/stat.h>
#include <unistd.h>

#define MAX_HANDLES 1024
#define MAX_VIEWS 1024
#define ERROR_ALREADY_EXISTS 183
#define WAIT_OBJECT_0 0

typedef struct {
    int used, is_mutex, creator, fd;
    char name[300];
} handle_t;

typedef struct {
    int used, fd, count;
    pthread_t owner;
    char name[300];
} named_mutex_t;

typedef struct { void *addr; size_t size; } view_t;

static handle_t handles[MAX_HANDLES];
static named_mutex_t mutexes[MAX_HANDLES];
static view_t views[MAX_VIEWS];
static pthread_mutex_t table_lock = PTHREAD_MUTEX_INITIALIZER;
static pthread_cond_t released = PTHREAD_COND_INITIALIZER;

/* "/wic-<name>" with the characters a POSIX name can't hold replaced. */
static void object_name(const char *prefix, const char *name, char *out, size_t size) {
    size_t i;
    snprintf(out, size, "/%s%s", prefix, name ? name : "");
    for (i = 1; out[i]; i++)
        if (out[i] == '/' || out[i] == '\\') out[i] = '_';
}

static int new_handle(int is_mutex, int creator, int fd, const char *name) {
    int i;
    for (i = 0; i < MAX_HANDLES; i++) {
        if (!handles[i].used) {
            handles[i].used = 1;
            handles[i].is_mutex = is_mutex;
            handles[i].creator = creator;
            handles[i].fd = fd;
            snprintf(handles[i].name, sizeof handles[i].name, "%s", name);
            return i + 1;
        }
    }
    errno = EMFILE;
    return 0;
}

static handle_t *get_handle(intptr_t h) {
    if (h < 1 || h > MAX_HANDLES || !handles[h - 1].used) return NULL;
    return &handles[h - 1];
}

int InitializeSecurityDescriptor(void *descriptor, int revision) { return 1; }
int SetSecurityDescriptorDacl(void *descriptor, int present, void *dacl, int defaulted) { return 1; }

int CreateFileMappingA(intptr_t file, void *attributes, int protect, int size_high, int size_low, const char *name) {
    char shm_name[300];
    struct stat st;
    int fd, existed, h;
    object_name("wic-", name, shm_name, sizeof shm_name);
    fd = shm_open(shm_name, O_RDWR | O_CREAT | O_EXCL, 0666);
    existed = fd < 0 && errno == EEXIST;
    if (existed) fd = shm_open(shm_name, O_RDWR, 0666);
    if (fd < 0) return 0;
    fchmod(fd, 0666);
    if (fstat(fd, &st) == 0 && st.st_size < (off_t)(unsigned int)size_low)
        ftruncate(fd, (off_t)(unsigned int)size_low);
    pthread_mutex_lock(&table_lock);
    h = new_handle(0, !existed, fd, shm_name);
    pthread_mutex_unlock(&table_lock);
    errno = existed ? ERROR_ALREADY_EXISTS : 0;
    return h;
}

int OpenFileMappingA(int access, int inherit, const char *name) {
    char shm_name[300];
    int fd, h;
    object_name("wic-", name, shm_name, sizeof shm_name);
    fd = shm_open(shm_name, O_RDWR, 0666);
    if (fd < 0) return 0;
    pthread_mutex_lock(&table_lock);
    h = new_handle(0, 0, fd, shm_name);
    pthread_mutex_unlock(&table_lock);
    return h;
}

void *MapViewOfFile(int h, int access, int offset_high, int offset_low, int bytes) {
    handle_t *handle;
    struct stat st;
    size_t size;
    void *addr;
    int i;
    pthread_mutex_lock(&table_lock);
    handle = get_handle(h);
    if (!handle || handle->is_mutex || fstat(handle->fd, &st) != 0) {
        pthread_mutex_unlock(&table_lock);
        errno = EINVAL;
        return NULL;
    }
    size = bytes > 0 ? (size_t)bytes : (size_t)st.st_size - (size_t)(unsigned int)offset_low;
    /* Below 2 GB, as in the 32-bit process the callers were written for: they add offsets to
       the view's address as a 32-bit integer. */
    addr = mmap(NULL, size, PROT_READ | PROT_WRITE, MAP_SHARED | MAP_32BIT, handle->fd, (off_t)(unsigned int)offset_low);
    if (addr == MAP_FAILED) addr = NULL;
    for (i = 0; addr && i < MAX_VIEWS; i++) {
        if (!views[i].addr) { views[i].addr = addr; views[i].size = size; break; }
    }
    pthread_mutex_unlock(&table_lock);
    return addr;
}

int UnmapViewOfFile(void *addr) {
    int i, result = 0;
    pthread_mutex_lock(&table_lock);
    for (i = 0; i < MAX_VIEWS; i++) {
        if (views[i].addr == addr && addr) {
            result = munmap(addr, views[i].size) == 0;
            views[i].addr = NULL;
            break;
        }
    }
    pthread_mutex_unlock(&table_lock);
    return result;
}

static named_mutex_t *find_mutex(const char *name) {
    int i;
    for (i = 0; i < MAX_HANDLES; i++)
        if (mutexes[i].used && strcmp(mutexes[i].name, name) == 0) return &mutexes[i];
    return NULL;
}

static int open_mutex(const char *name, int create) {
    char path[320], object[300];
    named_mutex_t *m;
    int i, fd, h;
    object_name("wic-mutex-", name, object, sizeof object);
    pthread_mutex_lock(&table_lock);
    m = find_mutex(object);
    if (!m) {
        snprintf(path, sizeof path, "/dev/shm%s", object);
        fd = open(path, O_RDWR | (create ? O_CREAT : 0), 0666);
        if (fd < 0) { pthread_mutex_unlock(&table_lock); return 0; }
        fchmod(fd, 0666);
        for (i = 0; i < MAX_HANDLES && mutexes[i].used; i++);
        if (i == MAX_HANDLES) { close(fd); pthread_mutex_unlock(&table_lock); errno = EMFILE; return 0; }
        m = &mutexes[i];
        m->used = 1; m->fd = fd; m->count = 0;
        snprintf(m->name, sizeof m->name, "%s", object);
    }
    h = new_handle(1, 0, -1, object);
    pthread_mutex_unlock(&table_lock);
    return h;
}

int CreateMutexA(void *attributes, int initial_owner, const char *name) { return open_mutex(name, 1); }
int OpenMutexA(int access, int inherit, const char *name) { return open_mutex(name, 0); }

/* Only the INFINITE wait that 029 makes: the owner thread re-enters, others wait their turn. */
int WaitForSingleObject(int h, int milliseconds) {
    handle_t *handle;
    named_mutex_t *m;
    int fd;
    pthread_mutex_lock(&table_lock);
    handle = get_handle(h);
    m = handle && handle->is_mutex ? find_mutex(handle->name) : NULL;
    if (!m) { pthread_mutex_unlock(&table_lock); errno = EINVAL; return -1; }
    if (m->count > 0 && pthread_equal(m->owner, pthread_self())) {
        m->count++;
        pthread_mutex_unlock(&table_lock);
        return WAIT_OBJECT_0;
    }
    while (m->count > 0) pthread_cond_wait(&released, &table_lock);
    m->count = 1;
    m->owner = pthread_self();
    fd = m->fd;
    pthread_mutex_unlock(&table_lock);
    flock(fd, LOCK_EX);
    return WAIT_OBJECT_0;
}

int ReleaseMutex(int h) {
    handle_t *handle;
    named_mutex_t *m;
    pthread_mutex_lock(&table_lock);
    handle = get_handle(h);
    m = handle && handle->is_mutex ? find_mutex(handle->name) : NULL;
    if (!m || m->count == 0 || !pthread_equal(m->owner, pthread_self())) {
        pthread_mutex_unlock(&table_lock);
        errno = EPERM;
        return 0;
    }
    if (--m->count == 0) {
        flock(m->fd, LOCK_UN);
        pthread_cond_broadcast(&released);
    }
    pthread_mutex_unlock(&table_lock);
    return 1;
}

/* A mapping goes when the handle that created it is closed, as the last handle does on Windows. */
int CloseHandle(intptr_t h) {
    handle_t *handle;
    pthread_mutex_lock(&table_lock);
    handle = get_handle(h);
    if (!handle) { pthread_mutex_unlock(&table_lock); errno = EBADF; return 0; }
    if (!handle->is_mutex) {
        close(handle->fd);
        if (handle->creator) shm_unlink(handle->name);
    }
    handle->used = 0;
    pthread_mutex_unlock(&table_lock);
    return 1;
}

int FormatMessage(int flags, void *source, int message_id, int language_id, char *buffer, int size, void *arguments) {
    snprintf(buffer, (size_t)size, "%s", strerror(message_id));
    return (int)strlen(buffer);
}

/* At exit the process's handles close, as Windows closes them, so its mappings go with it. */
__attribute__((destructor)) static void close_all_handles(void) {
    int i;
    for (i = 0; i < MAX_HANDLES; i++)
        if (handles[i].used && !handles[i].is_mutex && handles[i].creator) shm_unlink(handles[i].name);
}
