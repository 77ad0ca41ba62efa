/*
 * Stand-in for the Windows user-interface calls (uxtheme, user32, winspool) that the windows make
 * when they run under Mono on Linux, where those DLLs can't be had. The calling assemblies'
 * <Assembly>.dll.config and <Program>.exe.config files map the DLL names to this library (built
 * with win32.c into libwin32standin.so). A window handle is what Mono's Windows Forms gives as
 * Control.Handle: an X window of the display the programs share. What a call asks about a window
 * of this process is read from Mono's Windows Forms through the runtime's embedding API (the
 * library is only ever loaded by the Mono runtime); restoring and raising a window of any program
 * goes to the X server; a RAW print job is spooled to a file, one folder a printer.
 */
#include <stdint.h>
#include <stdio.h>
#include <stdlib.h>
#include <string.h>
#include <sys/stat.h>
#include <time.h>
#include <unistd.h>

#define S_OK 0
#define E_FAIL ((int)0x80004005)

/* ---- Mono's Windows Forms, through the embedding API of the runtime that loaded us ---- */

extern void *mono_assembly_name_new(const char *name);
extern void mono_assembly_name_free(void *name);
extern void *mono_assembly_loaded(void *name);
extern void *mono_assembly_get_image(void *assembly);
extern void *mono_class_from_name(void *image, const char *name_space, const char *name);
extern void *mono_class_get_method_from_name(void *klass, const char *name, int param_count);
extern void *mono_object_get_class(void *obj);
extern void *mono_object_get_virtual_method(void *obj, void *method);
extern void *mono_object_isinst(void *obj, void *klass);
extern void *mono_object_unbox(void *obj);
extern void *mono_runtime_invoke(void *method, void *obj, void **params, void **exc);

static void *forms_class(const char *name) {
    static void *image;
    if (!image) {
        void *assembly_name = mono_assembly_name_new("System.Windows.Forms");
        void *assembly = assembly_name ? mono_assembly_loaded(assembly_name) : NULL;
        if (assembly_name) mono_assembly_name_free(assembly_name);
        if (assembly) image = mono_assembly_get_image(assembly);
    }
    return image ? mono_class_from_name(image, "System.Windows.Forms", name) : NULL;
}

/* klass.name(args) on obj (dispatched on its class), or the static method when obj is NULL.
   NULL when there is no such method or it throws. */
static void *call(void *klass, void *obj, const char *name, int count, void **args) {
    void *method = klass ? mono_class_get_method_from_name(klass, name, count) : NULL;
    void *exception = NULL, *result;
    if (!method) return NULL;
    if (obj) method = mono_object_get_virtual_method(obj, method);
    result = mono_runtime_invoke(method, obj, args, &exception);
    return exception ? NULL : result;
}

/* The control whose Handle this is, NULL for a window that isn't one of this process. */
static void *control_of(intptr_t window) {
    void *args[1] = { &window };
    return window ? call(forms_class("Control"), NULL, "FromHandle", 1, args) : NULL;
}

static intptr_t handle_of(void *control) {
    void *handle = call(forms_class("Control"), control, "get_Handle", 0, NULL);
    return handle ? *(intptr_t *)mono_object_unbox(handle) : 0;
}

/* A System.Drawing.Color (boxed) as 0xAARRGGBB. */
static unsigned int argb_of(void *colour) {
    void *method = mono_class_get_method_from_name(mono_object_get_class(colour), "ToArgb", 0);
    void *exception = NULL, *result;
    if (!method) return 0;
    result = mono_runtime_invoke(method, mono_object_unbox(colour), NULL, &exception);
    return result && !exception ? *(unsigned int *)mono_object_unbox(result) : 0;
}

/* ---- uxtheme ---- */

extern int GdipGetDC(void *graphics, void **hdc);
extern int GdipReleaseDC(void *graphics, void *hdc);
extern int GdipCreateSolidFill(unsigned int argb, void **brush);
extern int GdipFillRectangleI(void *graphics, void *brush, int x, int y, int width, int height);
extern int GdipDeleteBrush(void *brush);

typedef struct { int left, top, right, bottom; } RECT;

/* Paints the rectangle of the window's device context with what its parent shows behind it: the
   back colour of the nearest ancestor that is not transparent. Under Mono the device context that
   Graphics.GetHdc hands out is the GDI+ graphics itself, busy until ReleaseHdc: it is freed for
   the fill, which so keeps to its clip region (the area being painted) as on a Windows device
   context, and taken again for the caller. */
int DrawThemeParentBackground(intptr_t window, void *hdc, const RECT *rect) {
    void *control_class = forms_class("Control"), *ancestor = control_of(window);
    void *colour, *brush = NULL, *again;
    unsigned int argb = 0;
    int status;
    while (ancestor && (argb >> 24) == 0) {
        ancestor = call(control_class, ancestor, "get_Parent", 0, NULL);
        colour = ancestor ? call(control_class, ancestor, "get_BackColor", 0, NULL) : NULL;
        argb = colour ? argb_of(colour) : 0;
    }
    if (!ancestor || !hdc || !rect || GdipReleaseDC(hdc, hdc) != 0) return E_FAIL;
    status = GdipCreateSolidFill(argb, &brush);
    if (status == 0)
        status = GdipFillRectangleI(hdc, brush, rect->left, rect->top,
                                    rect->right - rect->left, rect->bottom - rect->top);
    if (brush) GdipDeleteBrush(brush);
    GdipGetDC(hdc, &again);
    return status == 0 ? S_OK : E_FAIL;
}

/* ---- user32: windows of this process ---- */

#define GW_OWNER 4
#define CB_GETCURSEL 0x147

/* GW_OWNER: the form that owns this form (Mono's Form.Owner, which a dialog gets from the form
   it is shown over); 0 for a window that has none. */
intptr_t GetWindow(intptr_t window, int command) {
    void *form_class = forms_class("Form"), *form = control_of(window), *owner;
    if (command != GW_OWNER || !form || !mono_object_isinst(form, form_class)) return 0;
    owner = call(form_class, form, "get_Owner", 0, NULL);
    return owner ? handle_of(owner) : 0;
}

/* CB_GETCURSEL, the message the windows send: a combo box's selected item, -1 (CB_ERR) when
   none is; a window this process doesn't have answers 0. */
intptr_t SendMessage(intptr_t window, int message, intptr_t wparam, intptr_t lparam) {
    void *combo_class = forms_class("ComboBox"), *control = control_of(window), *index;
    if (message != CB_GETCURSEL || !control || !mono_object_isinst(control, combo_class)) return 0;
    index = call(combo_class, control, "get_SelectedIndex", 0, NULL);
    return index ? *(int *)mono_object_unbox(index) : -1;
}

/* Queues the message for a window of this process; FALSE for a handle that names none (the
   Office stand-in's application has no window: its Hwnd is 0). */
int PostMessageA(int window, int message, int wparam, int lparam) {
    intptr_t handle = window, w = wparam, l = lparam;
    void *args[4] = { &handle, &message, &w, &l }, *posted;
    if (!control_of(handle)) return 0;
    posted = call(forms_class("XplatUI"), NULL, "PostMessage", 4, args);
    return posted && *(unsigned char *)mono_object_unbox(posted);
}

/* A form's window menu (the one Windows draws from the title bar's icon): Restore, Move, Size,
   Minimize, Maximize, a separator, Close. X has no such menu to change, so each window's items
   are counted here for the calls that read and remove them; GetSystemMenu(window, TRUE) puts the
   default menu back. */
#define MAX_MENUS 256
#define WINDOW_MENU_ITEMS 7
#define MF_BYPOSITION 0x400
static struct { intptr_t window; int items; } menus[MAX_MENUS];

intptr_t GetSystemMenu(intptr_t window, int revert) {
    int i, free_slot = -1;
    for (i = 0; i < MAX_MENUS && menus[i].window != window; i++)
        if (!menus[i].window && free_slot < 0) free_slot = i;
    if (revert || !window) {
        if (window && i < MAX_MENUS) menus[i].window = 0;
        return 0;
    }
    if (i == MAX_MENUS) {
        if (free_slot < 0) return 0;
        i = free_slot;
        menus[i].window = window;
        menus[i].items = WINDOW_MENU_ITEMS;
    }
    return i + 1;
}

int GetMenuItemCount(intptr_t menu) {
    return menu >= 1 && menu <= MAX_MENUS && menus[menu - 1].window ? menus[menu - 1].items : -1;
}

intptr_t RemoveMenu(intptr_t menu, int position, long flags) {
    if (!(flags & MF_BYPOSITION) || position < 0 || position >= GetMenuItemCount(menu)) return 0;
    menus[menu - 1].items--;
    return 1;
}

int DrawMenuBar(intptr_t window) {
    return window != 0;
}

/* Under Mono an icon handle (Bitmap.GetHicon) is a GDI+ image of its own. */
extern int GdipDisposeImage(void *image);

int DestroyIcon(void *icon) {
    return icon && GdipDisposeImage(icon) == 0;
}

/* ---- user32: windows of any program, through the X server ---- */

typedef struct _XDisplay Display;
typedef unsigned long Window, Atom;
typedef struct {
    int type;
    Display *display;
    unsigned long resource, serial;
    unsigned char error_code, request_code, minor_code;
} XErrorEvent;
typedef int (*XErrorHandler)(Display *, XErrorEvent *);
extern Display *XOpenDisplay(const char *name);
extern XErrorHandler XSetErrorHandler(XErrorHandler handler);
extern Atom XInternAtom(Display *, const char *name, int only_if_exists);
extern int XGetWindowProperty(Display *, Window, Atom property, long offset, long length, int remove, Atom type,
                              Atom *actual_type, int *actual_format, unsigned long *items, unsigned long *left,
                              unsigned char **data);
extern int XQueryTree(Display *, Window, Window *root, Window *parent, Window **children, unsigned int *count);
extern int XFree(void *data);
extern int XMapRaised(Display *, Window);
extern int XRaiseWindow(Display *, Window);
extern int XSetInputFocus(Display *, Window, int revert_to, unsigned long time);
extern int XSync(Display *, int discard);
#define REVERT_TO_PARENT 2
#define CURRENT_TIME 0
#define ICONIC_STATE 3

static int x_failed;

static int x_error(Display *display, XErrorEvent *error) {
    x_failed = 1;
    return 0;
}

/* The window's state as the window manager records it (WM_STATE: 1 normal, 3 iconic); 0 when it records none. */
static long wm_state(Display *display, Window window) {
    Atom type;
    int format;
    unsigned long items, left;
    unsigned char *data = NULL;
    long state = 0;
    if (XGetWindowProperty(display, window, XInternAtom(display, "WM_STATE", 0), 0, 1, 0, 0, &type, &format,
                           &items, &left, &data) == 0 && data && items > 0 && format == 32)
        state = ((long *)data)[0];
    if (data) XFree(data);
    return state;
}

/* The program's top-level window that holds the window: the ancestor the window manager keeps a
   WM_STATE for, else (no window manager) the root's child; 0 when there is no such window. */
static Window top_level(Display *display, Window window, long *state) {
    Window root, parent, *children;
    unsigned int count;
    while (window && XQueryTree(display, window, &root, &parent, &children, &count)) {
        if (children) XFree(children);
        *state = wm_state(display, window);
        if (*state || parent == root) return window;
        window = parent;
    }
    return 0;
}

/* Restores the top-level window when it is iconified (mapping it takes it back from its icon) or
   raises and focuses it; nonzero when the window exists and the X server took the request. */
static long to_front(long window, int restore) {
    static Display *display;
    XErrorHandler previous;
    Window top;
    long state = 0;
    if (!display) display = XOpenDisplay(NULL);
    if (!display || !window) return 0;
    previous = XSetErrorHandler(x_error);
    x_failed = 0;
    top = top_level(display, (Window)window, &state);
    if (top && restore && state == ICONIC_STATE) XMapRaised(display, top);
    if (top && !restore) {
        XRaiseWindow(display, top);
        XSetInputFocus(display, top, REVERT_TO_PARENT, CURRENT_TIME);
    }
    XSync(display, 0);
    XSetErrorHandler(previous);
    return top && !x_failed;
}

long OpenIcon(long window) {
    return to_front(window, 1);
}

long SetForegroundWindow(long window) {
    return to_front(window, 0);
}

/* ---- winspool: RAW print jobs ---- */

/* Each document sent to a printer is written byte for byte to a file of the printer's spool
   folder, <temporary folder>/PrinterSpool/<printer name>/<time>-<process>-<job>.prn, or to the
   output file the document names. */
typedef struct { char *name; FILE *file; } printer_t;
typedef struct { char *document, *output_file, *data_type; } DOC_INFO_1A;

int OpenPrinterA(const char *name, printer_t **printer, void *defaults) {
    if (!name || !*name || !printer) return 0;
    *printer = calloc(1, sizeof **printer);
    if (*printer) (*printer)->name = strdup(name);
    return *printer != NULL;
}

int StartDocPrinterA(printer_t *printer, int level, const DOC_INFO_1A *info) {
    static int jobs;
    const char *temp = getenv("TMPDIR");
    char folder[1024], path[1200], stamp[32], *c;
    size_t length;
    time_t now;
    if (!printer || printer->file) return 0;
    jobs++;
    if (info && info->output_file && *info->output_file) {
        snprintf(path, sizeof path, "%s", info->output_file);
    } else {
        snprintf(folder, sizeof folder, "%s/PrinterSpool", temp && *temp ? temp : "/tmp");
        mkdir(folder, 0777);
        length = strlen(folder);
        snprintf(folder + length, sizeof folder - length, "/%s", printer->name);
        for (c = folder + length + 1; *c; c++)
            if (*c == '/' || *c == '\\') *c = '_';
        mkdir(folder, 0777);
        now = time(NULL);
        strftime(stamp, sizeof stamp, "%Y%m%d-%H%M%S", localtime(&now));
        snprintf(path, sizeof path, "%s/%s-%d-%d.prn", folder, stamp, (int)getpid(), jobs);
    }
    printer->file = fopen(path, "wb");
    return printer->file ? jobs : 0;
}

int StartPagePrinter(printer_t *printer) {
    return printer && printer->file;
}

int WritePrinter(printer_t *printer, const void *bytes, int count, int *written) {
    size_t done = printer && printer->file && count > 0 ? fwrite(bytes, 1, (size_t)count, printer->file) : 0;
    if (written) *written = (int)done;
    return printer && printer->file && done == (size_t)(count > 0 ? count : 0);
}

int EndPagePrinter(printer_t *printer) {
    return printer && printer->file;
}

int EndDocPrinter(printer_t *printer) {
    int closed = printer && printer->file && fclose(printer->file) == 0;
    if (printer) printer->file = NULL;
    return closed;
}

int ClosePrinter(printer_t *printer) {
    if (!printer) return 0;
    if (printer->file) fclose(printer->file);
    free(printer->name);
    free(printer);
    return 1;
}
