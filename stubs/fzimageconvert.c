/* Stand-in for the controller's FZ-ImageConvert.dll: turns a raw camera image (Bayer, gray,
 * RGB24 or YUV422) into a 24-bit BMP file image of the region x1..x2, y1..y2, taking every
 * step-th pixel. The *Size calls answer the byte count that the conversion writes. */
#include "fzcommon.h"
#include <string.h>

typedef void (*pixel_fn)(const unsigned char *src, int sizeX, int sizeY, int x, int y, int kind, unsigned char bgr[3]);

static int region(int sizeX, int sizeY, int x1, int y1, int x2, int y2, int step, int *w, int *h)
{
    if (step < 1 || x1 < 0 || y1 < 0 || x2 < x1 || y2 < y1 || x2 >= sizeX || y2 >= sizeY) return -1;
    *w = (x2 - x1) / step + 1;
    *h = (y2 - y1) / step + 1;
    return 0;
}

static int bmp_size(int sizeX, int sizeY, int x1, int y1, int x2, int y2, int step)
{
    int w, h;
    if (region(sizeX, sizeY, x1, y1, x2, y2, step, &w, &h)) return -1;
    return 54 + ((w * 3 + 3) & ~3) * h;
}

static void put32(unsigned char *p, unsigned int v) { for (int i = 0; i < 4; i++) p[i] = (unsigned char)(v >> (8 * i)); }

static int to_bmp(const unsigned char *src, int sizeX, int sizeY, int x1, int y1, int x2, int y2, int step, int kind, pixel_fn pixel, unsigned char *dest)
{
    int w, h;
    if (!src || !dest || region(sizeX, sizeY, x1, y1, x2, y2, step, &w, &h)) return -1;
    int row = (w * 3 + 3) & ~3;
    memset(dest, 0, 54 + (size_t)row * h);
    dest[0] = 'B';
    dest[1] = 'M';
    put32(dest + 2, 54 + row * h);
    put32(dest + 10, 54);
    put32(dest + 14, 40);
    put32(dest + 18, w);
    put32(dest + 22, h);
    put32(dest + 26, 1 | (24 << 16));
    for (int j = 0; j < h; j++)
        for (int i = 0; i < w; i++)
            pixel(src, sizeX, sizeY, x1 + i * step, y1 + j * step, kind, dest + 54 + (size_t)(h - 1 - j) * row + i * 3);
    return 0;
}

/* Bayer: the 2x2 cell holding the pixel gives its red, green and blue; kind 0 RGGB, 1 GRBG,
 * 2 BGGR, 3 GBRG. */
static void bayer(const unsigned char *src, int sizeX, int sizeY, int x, int y, int kind, unsigned char bgr[3])
{
    static const int red_at[4][2] = { { 0, 0 }, { 1, 0 }, { 1, 1 }, { 0, 1 } };
    int cx = x & ~1, cy = y & ~1;
    if (cx + 1 >= sizeX || cy + 1 >= sizeY) { bgr[0] = bgr[1] = bgr[2] = src[y * sizeX + x]; return; }
    int k = kind & 3, rx = cx + red_at[k][0], ry = cy + red_at[k][1], bx = cx + 1 - red_at[k][0], by = cy + 1 - red_at[k][1];
    bgr[2] = src[ry * sizeX + rx];
    bgr[0] = src[by * sizeX + bx];
    bgr[1] = (src[ry * sizeX + bx] + src[by * sizeX + rx]) / 2;
}

static void gray(const unsigned char *src, int sizeX, int sizeY, int x, int y, int kind, unsigned char bgr[3])
{
    (void)sizeY; (void)kind;
    bgr[0] = bgr[1] = bgr[2] = src[y * sizeX + x];
}

static void rgb24(const unsigned char *src, int sizeX, int sizeY, int x, int y, int kind, unsigned char bgr[3])
{
    (void)sizeY; (void)kind;
    const unsigned char *p = src + ((size_t)y * sizeX + x) * 3;
    bgr[0] = p[2];
    bgr[1] = p[1];
    bgr[2] = p[0];
}

static unsigned char clamp(double v) { return v < 0 ? 0 : v > 255 ? 255 : (unsigned char)(v + 0.5); }

/* YUV422 as Y0 U Y1 V for each pair of pixels. */
static void yuv422(const unsigned char *src, int sizeX, int sizeY, int x, int y, int kind, unsigned char bgr[3])
{
    (void)sizeY; (void)kind;
    const unsigned char *p = src + ((size_t)y * sizeX + (x & ~1)) * 2;
    double Y = p[(x & 1) * 2], U = p[1] - 128.0, V = p[3] - 128.0;
    bgr[2] = clamp(Y + 1.402 * V);
    bgr[1] = clamp(Y - 0.344 * U - 0.714 * V);
    bgr[0] = clamp(Y + 1.772 * U);
}

API int BayerToCompressBMPSize(const unsigned char *srcImage, int sizeX, int sizeY, int x1, int y1, int x2, int y2, int arrayType, int maskSize, int step)
{
    (void)srcImage; (void)arrayType; (void)maskSize;
    return bmp_size(sizeX, sizeY, x1, y1, x2, y2, step);
}

API int BayerToCompressBMP(const unsigned char *srcImage, int sizeX, int sizeY, int x1, int y1, int x2, int y2, int arrayType, int maskSize, int step, unsigned char *destBitmap)
{
    (void)maskSize;
    return to_bmp(srcImage, sizeX, sizeY, x1, y1, x2, y2, step, arrayType, bayer, destBitmap);
}

API int BayerToCompressBMP2(const unsigned char *srcImage, int sizeX, int sizeY, int x1, int y1, int x2, int y2, int arrayType, int maskSize, int step, unsigned char *destBitmap)
{
    return BayerToCompressBMP(srcImage, sizeX, sizeY, x1, y1, x2, y2, arrayType, maskSize, step, destBitmap);
}

API int GrayToCompressBMPSize(const unsigned char *srcImage, int sizeX, int sizeY, int x1, int y1, int x2, int y2, int frameRate, int step)
{
    (void)srcImage; (void)frameRate;
    return bmp_size(sizeX, sizeY, x1, y1, x2, y2, step);
}

API int GrayToCompressBMP(const unsigned char *srcImage, int sizeX, int sizeY, int x1, int y1, int x2, int y2, int frameRate, int step, unsigned char *destBitmap)
{
    (void)frameRate;
    return to_bmp(srcImage, sizeX, sizeY, x1, y1, x2, y2, step, 0, gray, destBitmap);
}

API int RGB24ToCompressBMPSize(const unsigned char *srcImage, int sizeX, int sizeY, int x1, int y1, int x2, int y2, int step)
{
    (void)srcImage;
    return bmp_size(sizeX, sizeY, x1, y1, x2, y2, step);
}

API int RGB24ToCompressBMP(const unsigned char *srcImage, int sizeX, int sizeY, int x1, int y1, int x2, int y2, int step, unsigned char *destBitmap)
{
    return to_bmp(srcImage, sizeX, sizeY, x1, y1, x2, y2, step, 0, rgb24, destBitmap);
}

API int YUV422ToCompressBMPSize(const unsigned char *srcImage, int sizeX, int sizeY, int x1, int y1, int x2, int y2, int step)
{
    (void)srcImage;
    return bmp_size(sizeX, sizeY, x1, y1, x2, y2, step);
}

API int YUV422ToCompressBMP(const unsigned char *srcImage, int sizeX, int sizeY, int x1, int y1, int x2, int y2, int step, unsigned char *destBitmap)
{
    return to_bmp(srcImage, sizeX, sizeY, x1, y1, x2, y2, step, 0, yuv422, destBitmap);
}
