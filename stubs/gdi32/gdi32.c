/*
 * STAND-IN for gdi32.dll -- not the real Windows GDI.
 *
 * Mono has no gdi32.  The exe's config (src/App.config) maps "gdi32.dll" to
 * this library, libgdi32stub.so.  It provides only the gdi32 functions the
 * program declares and calls (Win32Device, Win32Pens, Win32Brush,
 * Win32LinesCurves, Win32FilledShapes, Win32PaintDraw): SetROP2, CreatePen,
 * CreateSolidBrush, GetStockObject (NULL_BRUSH only), SelectObject,
 * DeleteObject, MoveToEx, LineTo, GetCurrentPositionEx, Rectangle, Ellipse.
 *
 * Under Mono, Graphics.GetHdc() hands out the libgdiplus GpGraphics pointer
 * as the "hdc", so this stand-in draws with libgdiplus's flat API on that
 * pointer (libgdiplus marks it busy meanwhile, so each drawing call
 * releases it and takes it again).  Per-hdc state (current position,
 * selected pen and brush, ROP2 mode) lives in a small table keyed by that
 * pointer.  A GpGraphics freed and later reallocated at the same address
 * finds the old entry again (its current position included); a real DC
 * would start afresh.
 *
 * Approximations:
 *  - Raster operations (SetROP2) are not applied to pixels: every mode draws
 *    plainly with the pen/brush colour, except where the mode leaves the
 *    pixel unchanged (R2_NOP; R2_NOTXORPEN with a white colour; R2_XORPEN
 *    with black), which draws nothing.  So R2_NOTXORPEN (VB DrawMode 10)
 *    with black draws black instead of inverting, and drawing twice does not
 *    erase.  (GDIHelper draws DrawMode 10 on the screen, not into the
 *    PictureBox image, so it is gone at the next repaint.)
 *  - Pen styles: PS_SOLID, PS_DASH, PS_DOT, PS_DASHDOT, PS_DASHDOTDOT (as
 *    GDI+ dash styles, only for widths <= 1 as GDI does), PS_NULL,
 *    PS_INSIDEFRAME (solid, kept inside the Rectangle/Ellipse box).
 *  - Lines include their end pixel; shapes are drawn with GDI+'s own
 *    rasterisation, so edges may differ from GDI's by a pixel.
 */

#include <dlfcn.h>
#include <stdint.h>
#include <stdlib.h>

/* ---- the libgdiplus flat API, looked up at run time ------------------- */

typedef int GpStatus;
typedef float REAL;
typedef uint32_t ARGB;

static GpStatus (*pCreatePen1)(ARGB, REAL, int, void **);
static GpStatus (*pDeletePen)(void *);
static GpStatus (*pSetPenDashStyle)(void *, int);
static GpStatus (*pCreateSolidFill)(ARGB, void **);
static GpStatus (*pDeleteBrush)(void *);
static GpStatus (*pDrawLineI)(void *, void *, int, int, int, int);
static GpStatus (*pDrawRectangle)(void *, void *, REAL, REAL, REAL, REAL);
static GpStatus (*pFillRectangle)(void *, void *, REAL, REAL, REAL, REAL);
static GpStatus (*pDrawEllipse)(void *, void *, REAL, REAL, REAL, REAL);
static GpStatus (*pFillEllipse)(void *, void *, REAL, REAL, REAL, REAL);
static GpStatus (*pGetDC)(void *, void **);
static GpStatus (*pReleaseDC)(void *, void *);

static int gdiplus_ready(void)
{
    static int state; /* 0 not tried, 1 ready, -1 failed */
    void *lib;

    if (state)
        return state > 0;
    lib = dlopen("libgdiplus.so.0", RTLD_NOW);
    if (!lib)
        lib = dlopen("libgdiplus.so", RTLD_NOW);
    state = -1;
    if (!lib)
        return 0;
#define LOOKUP(var, name) \
    if (!(*(void **)&var = dlsym(lib, name))) return 0;
    LOOKUP(pCreatePen1, "GdipCreatePen1")
    LOOKUP(pDeletePen, "GdipDeletePen")
    LOOKUP(pSetPenDashStyle, "GdipSetPenDashStyle")
    LOOKUP(pCreateSolidFill, "GdipCreateSolidFill")
    LOOKUP(pDeleteBrush, "GdipDeleteBrush")
    LOOKUP(pDrawLineI, "GdipDrawLineI")
    LOOKUP(pDrawRectangle, "GdipDrawRectangle")
    LOOKUP(pFillRectangle, "GdipFillRectangle")
    LOOKUP(pDrawEllipse, "GdipDrawEllipse")
    LOOKUP(pFillEllipse, "GdipFillEllipse")
    LOOKUP(pGetDC, "GdipGetDC")
    LOOKUP(pReleaseDC, "GdipReleaseDC")
#undef LOOKUP
    state = 1;
    return 1;
}

/* While Graphics.GetHdc() holds it, libgdiplus refuses to draw on the
 * graphics (ObjectBusy).  Drawing releases it for the moment and takes it
 * again afterwards, so that the caller's ReleaseHdc still matches. */
static int begin_draw(void *hdc)
{
    return pReleaseDC(hdc, hdc) == 0; /* 0 = Ok: it was held */
}

static void end_draw(void *hdc, int was_held)
{
    void *again;

    if (was_held)
        pGetDC(hdc, &again);
}

/* ---- GDI objects ------------------------------------------------------- */

typedef struct { int32_t x, y; } POINT;

enum { OBJ_PEN = 1, OBJ_BRUSH = 2 };
enum { PS_SOLID, PS_DASH, PS_DOT, PS_DASHDOT, PS_DASHDOTDOT, PS_NULL, PS_INSIDEFRAME };
enum { BS_SOLID = 0, BS_NULL = 1 };
enum { NULL_BRUSH = 5 };
enum { R2_XORPEN = 7, R2_NOTXORPEN = 10, R2_NOP = 11, R2_COPYPEN = 13 };

typedef struct {
    int type;       /* OBJ_PEN or OBJ_BRUSH */
    int stock;      /* never freed */
    int style;      /* PS_* or BS_* */
    int width;      /* pens */
    uint32_t color; /* COLORREF 0x00BBGGRR */
} GdiObj;

/* What a new DC starts with: a black 1-pixel pen and a white brush. */
static GdiObj default_pen = { OBJ_PEN, 1, PS_SOLID, 1, 0x000000 };
static GdiObj default_brush = { OBJ_BRUSH, 1, BS_SOLID, 0, 0xFFFFFF };
static GdiObj null_brush = { OBJ_BRUSH, 1, BS_NULL, 0, 0 };

/* ---- per-hdc state ----------------------------------------------------- */

#define MAX_DC 64

typedef struct {
    void *hdc;
    unsigned long used; /* for reuse of the least recently used slot */
    POINT pos;
    GdiObj *pen;
    GdiObj *brush;
    int rop2;
} DcState;

static DcState dcs[MAX_DC];
static unsigned long use_clock;

static DcState *dc_state(void *hdc)
{
    DcState *d, *oldest = &dcs[0];
    int i;

    if (!hdc)
        return NULL;
    for (i = 0; i < MAX_DC; i++) {
        d = &dcs[i];
        if (d->hdc == hdc) {
            d->used = ++use_clock;
            return d;
        }
        if (d->used < oldest->used)
            oldest = d;
    }
    d = oldest;
    d->hdc = hdc;
    d->used = ++use_clock;
    d->pos.x = d->pos.y = 0;
    d->pen = &default_pen;
    d->brush = &default_brush;
    d->rop2 = R2_COPYPEN;
    return d;
}

static ARGB to_argb(uint32_t colorref)
{
    uint32_t r = colorref & 0xFF, g = (colorref >> 8) & 0xFF, b = (colorref >> 16) & 0xFF;
    return 0xFF000000u | (r << 16) | (g << 8) | b;
}

/* True when the raster mode leaves the pixels as they are for this colour. */
static int rop_is_noop(int rop2, uint32_t colorref)
{
    colorref &= 0xFFFFFF;
    return rop2 == R2_NOP
        || (rop2 == R2_NOTXORPEN && colorref == 0xFFFFFF)
        || (rop2 == R2_XORPEN && colorref == 0);
}

static int pen_width(const GdiObj *pen)
{
    return pen->width < 1 ? 1 : pen->width;
}

/* A GDI+ pen for the selected GDI pen, or NULL when nothing is to be drawn. */
static void *make_pen(DcState *d)
{
    GdiObj *pen = d->pen;
    void *gp = NULL;

    if (pen->style == PS_NULL || rop_is_noop(d->rop2, pen->color))
        return NULL;
    if (pCreatePen1(to_argb(pen->color), (REAL)pen_width(pen), 0 /* UnitWorld */, &gp) != 0)
        return NULL;
    if (pen->style >= PS_DASH && pen->style <= PS_DASHDOTDOT && pen_width(pen) <= 1)
        pSetPenDashStyle(gp, pen->style); /* GDI+ DashStyle 1..4 match PS_DASH..PS_DASHDOTDOT */
    return gp;
}

/* A GDI+ brush for the selected GDI brush, or NULL for a null brush. */
static void *make_brush(DcState *d)
{
    void *gb = NULL;

    if (d->brush->style == BS_NULL || rop_is_noop(d->rop2, d->brush->color))
        return NULL;
    if (pCreateSolidFill(to_argb(d->brush->color), &gb) != 0)
        return NULL;
    return gb;
}

/* Rectangle and Ellipse: fill the box (right and bottom edges excluded) with
 * the brush, then outline it with the pen. */
static int draw_shape(void *hdc, int left, int top, int right, int bottom, int ellipse)
{
    DcState *d = dc_state(hdc);
    void *gp, *gb;
    REAL x, y, w, h, inset = 0;
    int t, held;

    if (!d || !gdiplus_ready())
        return 0;
    if (right < left) { t = left; left = right; right = t; }
    if (bottom < top) { t = top; top = bottom; bottom = t; }

    held = begin_draw(hdc);
    gb = make_brush(d);
    if (gb) {
        if (ellipse)
            pFillEllipse(hdc, gb, left, top, right - left, bottom - top);
        else
            pFillRectangle(hdc, gb, left, top, right - left, bottom - top);
        pDeleteBrush(gb);
    }

    gp = make_pen(d);
    if (gp) {
        if (d->pen->style == PS_INSIDEFRAME)
            inset = (pen_width(d->pen) - 1) / 2.0f;
        x = left + inset;
        y = top + inset;
        w = right - left - 1 - 2 * inset;
        h = bottom - top - 1 - 2 * inset;
        if (w < 0) w = 0;
        if (h < 0) h = 0;
        if (ellipse)
            pDrawEllipse(hdc, gp, x, y, w, h);
        else
            pDrawRectangle(hdc, gp, x, y, w, h);
        pDeletePen(gp);
    }
    end_draw(hdc, held);
    return 1;
}

/* ---- the exported gdi32 functions -------------------------------------- */

int SetROP2(void *hdc, int mode)
{
    DcState *d = dc_state(hdc);
    int old;

    if (!d)
        return 0;
    old = d->rop2;
    d->rop2 = mode;
    return old;
}

void *CreatePen(int style, int width, uint32_t color)
{
    GdiObj *o = calloc(1, sizeof *o);

    if (!o)
        return NULL;
    o->type = OBJ_PEN;
    o->style = style;
    o->width = width;
    o->color = color & 0xFFFFFF;
    return o;
}

void *CreateSolidBrush(uint32_t color)
{
    GdiObj *o = calloc(1, sizeof *o);

    if (!o)
        return NULL;
    o->type = OBJ_BRUSH;
    o->style = BS_SOLID;
    o->color = color & 0xFFFFFF;
    return o;
}

void *GetStockObject(int index)
{
    return index == NULL_BRUSH ? &null_brush : NULL;
}

/* Selects a pen or brush into the DC and returns the one it replaces. */
void *SelectObject(void *hdc, void *obj)
{
    DcState *d = dc_state(hdc);
    GdiObj *o = obj, *old;

    if (!d || !o)
        return NULL;
    if (o->type == OBJ_PEN) {
        old = d->pen;
        d->pen = o;
    } else if (o->type == OBJ_BRUSH) {
        old = d->brush;
        d->brush = o;
    } else {
        return NULL;
    }
    return old;
}

int DeleteObject(void *obj)
{
    GdiObj *o = obj;
    int i;

    if (!o)
        return 0;
    if (o->stock)
        return 1;
    /* Do not leave a DC pointing at freed memory. */
    for (i = 0; i < MAX_DC; i++) {
        if (dcs[i].pen == o)
            dcs[i].pen = &default_pen;
        if (dcs[i].brush == o)
            dcs[i].brush = &default_brush;
    }
    free(o);
    return 1;
}

int MoveToEx(void *hdc, int x, int y, POINT *old)
{
    DcState *d = dc_state(hdc);

    if (!d)
        return 0;
    if (old)
        *old = d->pos;
    d->pos.x = x;
    d->pos.y = y;
    return 1;
}

int GetCurrentPositionEx(void *hdc, POINT *pos)
{
    DcState *d = dc_state(hdc);

    if (!d || !pos)
        return 0;
    *pos = d->pos;
    return 1;
}

int LineTo(void *hdc, int x, int y)
{
    DcState *d = dc_state(hdc);
    void *gp;
    int held;

    if (!d || !gdiplus_ready())
        return 0;
    gp = make_pen(d);
    if (gp) {
        held = begin_draw(hdc);
        pDrawLineI(hdc, gp, d->pos.x, d->pos.y, x, y);
        end_draw(hdc, held);
        pDeletePen(gp);
    }
    d->pos.x = x;
    d->pos.y = y;
    return 1;
}

int Rectangle(void *hdc, int left, int top, int right, int bottom)
{
    return draw_shape(hdc, left, top, right, bottom, 0);
}

int Ellipse(void *hdc, int left, int top, int right, int bottom)
{
    return draw_shape(hdc, left, top, right, bottom, 1);
}
