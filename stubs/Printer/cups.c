/*
 * A plain stand-in of the printing system (CUPS) for Mono's System.Drawing printing, which this
 * machine lacks: one printer, "WIC_Printer", the default, described by wic-printer.ppd beside
 * this library. A document printed to it (the PostScript Mono makes) is written to a file of its
 * spool folder, <temporary folder>/PrinterSpool/<printer>/<time>-<process>-<job>.ps, as the
 * winspool stand-in (stubs/Win32) spools a RAW job. The PPD file is read, and print options
 * parsed, by the real libcups (ppdOpenFile, ppdFindOption, ppdClose, cupsParseOptions,
 * cupsFreeOptions), which has no server to ask for the rest. Built as bin/printer/libcups.so.2,
 * the name System.Drawing asks for: start.sh puts that folder first on the programs' library path.
 */
#define _GNU_SOURCE
#include <dlfcn.h>
#include <libgen.h>
#include <stdio.h>
#include <stdlib.h>
#include <string.h>
#include <sys/stat.h>
#include <time.h>
#include <unistd.h>

#define PRINTER "WIC_Printer"
#ifndef REAL_LIBCUPS
#define REAL_LIBCUPS "/usr/lib/x86_64-linux-gnu/libcups.so.2"
#endif

typedef struct { char *name, *value; } cups_option_t;
typedef struct { char *name, *instance; int is_default, num_options; cups_option_t *options; } cups_dest_t;

static char *copy(const char *s) { return s ? strdup(s) : NULL; }

int cupsGetDests(cups_dest_t **dests) {
    cups_dest_t *d = calloc(1, sizeof *d);
    if (!d) { *dests = NULL; return 0; }
    d->name = copy(PRINTER);
    d->is_default = 1;
    d->num_options = 3;
    d->options = calloc(3, sizeof *d->options);
    d->options[0].name = copy("printer-state"); d->options[0].value = copy("3");
    d->options[1].name = copy("printer-info"); d->options[1].value = copy("WIC Printer");
    d->options[2].name = copy("printer-comment"); d->options[2].value = copy("Jobs go to the spool folder");
    *dests = d;
    return 1;
}

void cupsFreeDests(int count, cups_dest_t *dests) {
    for (int i = 0; i < count; i++) {
        for (int j = 0; j < dests[i].num_options; j++) { free(dests[i].options[j].name); free(dests[i].options[j].value); }
        free(dests[i].options); free(dests[i].name); free(dests[i].instance);
    }
    free(dests);
}

const char *cupsGetDefault(void) { return PRINTER; }

/* The printer's PPD file: wic-printer.ppd in the folder of this library. */
const char *cupsGetPPD(const char *printer) {
    static char path[4096];
    Dl_info info;
    if (!printer || strcmp(printer, PRINTER) != 0 || !dladdr((void *)cupsGetPPD, &info) || !info.dli_fname) return NULL;
    snprintf(path, sizeof path, "%s", info.dli_fname);
    snprintf(path + strlen(dirname(path)), sizeof path - strlen(path), "/wic-printer.ppd");
    return access(path, R_OK) == 0 ? path : NULL;
}

static const char *temp_folder(void) {
    const char *temp = getenv("TMPDIR");
    return temp && *temp ? temp : "/tmp";
}

int cupsTempFd(char *filename, int length) {
    char name[1024];
    int fd;
    snprintf(name, sizeof name, "%s/wic-printjob-XXXXXX", temp_folder());
    fd = mkstemp(name);
    if (fd >= 0 && filename && length > 0) snprintf(filename, (size_t)length, "%s", name);
    return fd;
}

/* The job is copied to the printer's spool folder; the number of the job is returned. */
int cupsPrintFile(const char *printer, const char *filename, const char *title, int num_options, cups_option_t *options) {
    static int jobs;
    char folder[1024], path[1200], stamp[32], buffer[65536];
    FILE *in, *out;
    size_t n;
    time_t now = time(NULL);
    if (!printer || strcmp(printer, PRINTER) != 0 || !(in = fopen(filename, "rb"))) return 0;
    snprintf(folder, sizeof folder, "%s/PrinterSpool", temp_folder());
    mkdir(folder, 0777);
    snprintf(folder + strlen(folder), sizeof folder - strlen(folder), "/%s", printer);
    mkdir(folder, 0777);
    strftime(stamp, sizeof stamp, "%Y%m%d-%H%M%S", localtime(&now));
    snprintf(path, sizeof path, "%s/%s-%d-%d.ps", folder, stamp, (int)getpid(), ++jobs);
    if (!(out = fopen(path, "wb"))) { fclose(in); return 0; }
    while ((n = fread(buffer, 1, sizeof buffer, in)) > 0) fwrite(buffer, 1, n, out);
    fclose(in);
    fclose(out);
    return jobs;
}

/* The calls that read the PPD file and parse options go to the real library. */
static void *real(const char *name) {
    static void *library;
    if (!library) library = dlopen(REAL_LIBCUPS, RTLD_LAZY | RTLD_LOCAL);
    return library ? dlsym(library, name) : NULL;
}

void *ppdOpenFile(const char *filename) {
    void *(*f)(const char *) = (void *(*)(const char *))real("ppdOpenFile");
    return f ? f(filename) : NULL;
}

void *ppdFindOption(void *ppd, const char *keyword) {
    void *(*f)(void *, const char *) = (void *(*)(void *, const char *))real("ppdFindOption");
    return f ? f(ppd, keyword) : NULL;
}

void ppdClose(void *ppd) {
    void (*f)(void *) = (void (*)(void *))real("ppdClose");
    if (f) f(ppd);
}

int cupsParseOptions(const char *arg, int num_options, void **options) {
    int (*f)(const char *, int, void **) = (int (*)(const char *, int, void **))real("cupsParseOptions");
    return f ? f(arg, num_options, options) : num_options;
}

void cupsFreeOptions(int num_options, void *options) {
    void (*f)(int, void *) = (void (*)(int, void *))real("cupsFreeOptions");
    if (f) f(num_options, options);
}
