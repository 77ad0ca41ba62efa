/*
 * Stand-in for the Windows user-interface calls that the windows make when they run under Mono on
 * Linux, where those DLLs can't be had. The calling assemblies' <Assembly>.dll.config files map
 * the DLL names to this library (built with win32.c into libwin32standin.so). A window handle is
 * what Mono's Windows Forms gives as Control.Handle; what a call asks about the window is read
 * from Mono's Windows Forms through the runtime's embedding API (the library is only ever loaded
 * by the Mono runtime).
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

/* A System.Drawing.Color (boxed) as 0xAARRGGBB. */
static unsigned int argb_of(void *colour) {
    void *method = mono_class_get_method_from_name(mono_object_get_class(colour), "ToArgb", 0);
    void *exception = NULL, *result;
    if (!method) return 0;
    result = mono_runtime_invoke(method, mono_object_unbox(colour), NULL, &exception);
    return result && !exception ? *(unsigned int *)mono_object_unbox(result) : 0;
}

/* ---- uxtheme ---- */

extern int GdipCreateFromHDC(void *hdc, void **graphics);
extern int GdipCreateSolidFill(unsigned int argb, void **brush);
extern int GdipFillRectangleI(void *graphics, void *brush, int x, int y, int width, int height);
extern int GdipDeleteBrush(void *brush);
extern int GdipDeleteGraphics(void *graphics);

typedef struct { int left, top, right, bottom; } RECT;

/* Paints the rectangle of the window's device context (under Mono the context is the GDI+
   graphics that Graphics.GetHdc hands out) with what its parent shows behind it: the back colour
   of the nearest ancestor that is not transparent. */
int DrawThemeParentBackground(intptr_t window, void *hdc, const RECT *rect) {
    void *control_class = forms_class("Control"), *ancestor = control_of(window);
    void *colour, *graphics = NULL, *brush = NULL;
    unsigned int argb = 0;
    int status;
    while (ancestor && (argb >> 24) == 0) {
        ancestor = call(control_class, ancestor, "get_Parent", 0, NULL);
        colour = ancestor ? call(control_class, ancestor, "get_BackColor", 0, NULL) : NULL;
        argb = colour ? argb_of(colour) : 0;
    }
    if (!ancestor || !hdc || !rect || GdipCreateFromHDC(hdc, &graphics) != 0) return E_FAIL;
    status = GdipCreateSolidFill(argb, &brush);
    if (status == 0)
        status = GdipFillRectangleI(graphics, brush, rect->left, rect->top,
                                    rect->right - rect->left, rect->bottom - rect->top);
    if (brush) GdipDeleteBrush(brush);
    GdipDeleteGraphics(graphics);
    return status == 0 ? S_OK : E_FAIL;
}
