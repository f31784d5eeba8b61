/* Stand-in for the controller's FZ-VBSupport.dll, part 3: the file calls (exists, list, create,
 * remove, rename, copy, put/get, drive list, image count, bitmap from a file), done on this
 * machine's files. Paths may use '\' and any case of letters, as on the controller. */
#define _GNU_SOURCE
#include "fzcore.h"
#include <dirent.h>
#include <fnmatch.h>
#include <stdio.h>
#include <stdlib.h>
#include <string.h>
#include <strings.h>
#include <sys/stat.h>
#include <time.h>

API int IsExistDirectory(const char *directoryName)
{
    char *p = data_file(directoryName, "");
    int r = is_dir(p);
    free(p);
    return r;
}

API int IsExistFile(const char *fileName)
{
    char *p = data_file(fileName, "");
    int r = is_file(p);
    free(p);
    return r;
}

static int by_name(const void *a, const void *b) { return strcasecmp(*(char *const *)a, *(char *const *)b); }

/* Lists "<name>\<size>\<yyyy/MM/dd HH:mm:ss>" for the entries of a folder that match the
 * pattern ("dir\*.bmp"): files for mode bits 1 or 4, folders for bits 2 or 8, both for other
 * modes. All entries come in the first call. */
API int GetFileList0(const char *fileName, int mode, void **hFind, int *endFlag, int *fileCount, void **fileList)
{
    char *path = data_file(fileName, ""), *slash = strrchr(path, '/');
    *hFind = NULL;
    *endFlag = 1;
    *fileCount = 0;
    *fileList = NULL;
    *slash = 0;
    const char *dir = *path ? path : "/", *pattern = strcmp(slash + 1, "*.*") == 0 ? "*" : slash + 1;
    DIR *d = opendir(dir);
    if (!d) { free(path); return FZ_NOTFOUND; }
    int files = (mode & 5) || !(mode & 10), folders = (mode & 10) || !(mode & 5), n = 0, cap = 64;
    char **names = malloc(cap * sizeof(char *));
    struct dirent *e;
    while ((e = readdir(d))) {
        if (!strcmp(e->d_name, ".") || !strcmp(e->d_name, "..") || fnmatch(pattern, e->d_name, FNM_CASEFOLD)) continue;
        char *full = xprintf("%s/%s", dir, e->d_name);
        struct stat st;
        if (stat(full, &st) == 0 && (S_ISDIR(st.st_mode) ? folders : files)) {
            struct tm tm;
            char date[32];
            localtime_r(&st.st_mtime, &tm);
            strftime(date, sizeof date, "%Y/%m/%d %H:%M:%S", &tm);
            if (n == cap) names = realloc(names, (cap *= 2) * sizeof(char *));
            names[n++] = xprintf("%s\\%lld\\%s", e->d_name, S_ISDIR(st.st_mode) ? 0LL : (long long)st.st_size, date);
        }
        free(full);
    }
    closedir(d);
    qsort(names, n, sizeof(char *), by_name);
    wchar16 **w = malloc((n + 1) * sizeof(wchar16 *));
    size_t size = 2;
    for (int i = 0; i < n; i++) { w[i] = u8_to_u16(names[i]); size += (u16len(w[i]) + 1) * 2; free(names[i]); }
    char *buf = low_alloc(size), *o = buf;
    for (int i = 0; i < n; i++) {
        size_t len = (u16len(w[i]) + 1) * 2;
        memcpy(o, w[i], len);
        o += len;
        free(w[i]);
    }
    free(w);
    free(names);
    free(path);
    *fileCount = n;
    *fileList = buf;
    return FZ_OK;
}

API int GetFileList1(void *hFind, int mode, int *endFlag, int *fileCount, void *fileList)
{
    (void)hFind; (void)mode; (void)fileList;
    *endFlag = 1;
    *fileCount = 0;
    return FZ_OK;
}

API int GetFileList2(void *fileList) { low_free(fileList); return FZ_OK; }

/* This machine has no drive letters: a drive "X:\" is the folder "X:" of the data root, as the
 * paths map it; bit i of the answer is letter 'A' + i. */
API int GetDriveList(void)
{
    int mask = 0;
    for (int i = 0; i < 26; i++) {
        char name[3] = {(char)('A' + i), ':', 0}, *p = data_file(name, "");
        if (is_dir(p)) mask |= 1 << i;
        free(p);
    }
    return mask;
}

API int CreateDirectory2(const char *directoryName)
{
    char *p = data_file(directoryName, "");
    int r = mkdirs(p);
    free(p);
    return r;
}

/* A name with '*' or '?' in its last part removes what matches in that folder. */
API int RemoveFile(const char *pathName)
{
    char *p = data_file(pathName, "");
    char *slash = strrchr(p, '/');
    int r;
    if (slash && strpbrk(slash, "*?")) {
        *slash = 0;
        DIR *d = opendir(p);
        r = d ? FZ_OK : FZ_NOTFOUND;
        for (struct dirent *e; d && (e = readdir(d));) {
            if (!strcmp(e->d_name, ".") || !strcmp(e->d_name, "..") || fnmatch(slash + 1, e->d_name, FNM_CASEFOLD) != 0) continue;
            char *f = xprintf("%s/%s", p, e->d_name);
            if (remove_tree(f) != FZ_OK) r = FZ_ERROR;
            free(f);
        }
        if (d) closedir(d);
    } else r = is_dir(p) || is_file(p) ? remove_tree(p) : FZ_NOTFOUND;
    free(p);
    return r;
}

API int RenameFile(const char *oldFileName, const char *newFileName)
{
    char *a = data_file(oldFileName, ""), *b = data_file(newFileName, "");
    int r = rename(a, b) == 0 ? FZ_OK : FZ_ERROR;
    free(a);
    free(b);
    return r;
}

static int copy(const char *src, const char *dst)
{
    char *a = data_file(src, ""), *b = data_file(dst, "");
    int r = copy_file(a, b);
    free(a);
    free(b);
    return r;
}

API int CopyFile2(const char *srcFileName, const char *destFileName) { return copy(srcFileName, destFileName); }
/* The controller's files are this machine's: putting and getting is copying. */
API int PutFile(const char *srcFileName, const char *destFileName) { return copy(srcFileName, destFileName); }
API int GetFile(const char *srcFileName, const char *destFileName) { return copy(srcFileName, destFileName); }

/* No FTP server is reached from here. */
API int FtpPutFile(const char *src, const char *dest, const char *server, const char *user, const char *password, int port, const char *proxy, int passive)
{
    (void)src; (void)dest; (void)server; (void)user; (void)password; (void)port; (void)proxy; (void)passive;
    return FZ_ERROR;
}

/* Image files that Bitmap decodes: BMP, PNG, JPEG, GIF, TIFF. */
static int is_image(const char *data, size_t n)
{
    const unsigned char *d = (const unsigned char *)data;
    return n > 4 && (!memcmp(d, "BM", 2) || !memcmp(d, "\x89PNG", 4) || (d[0] == 0xFF && d[1] == 0xD8) ||
                     !memcmp(d, "GIF8", 4) || !memcmp(d, "II*", 3) || !memcmp(d, "MM\0*", 4));
}

/* One image per file. */
API int GetImageCount(const char *fileName)
{
    char *p = data_file(fileName, "");
    int r = is_file(p);
    free(p);
    return r;
}

/* The file's encoded image after a 4-byte length; the caller decodes it. */
API int GetBitmapImage0(const char *fileName, int imageNo, int sizeX, int sizeY, void **commData)
{
    (void)imageNo; (void)sizeX; (void)sizeY;
    char *p = data_file(fileName, "");
    size_t n = 0;
    char *data = read_file(p, &n);
    free(p);
    *commData = NULL;
    if (!data || !is_image(data, n)) { free(data); return FZ_NOTFOUND; }
    char *buf = low_alloc(n + 4);
    *(int *)buf = (int)n;
    memcpy(buf + 4, data, n);
    free(data);
    *commData = buf;
    return FZ_OK;
}

API int GetBitmapImage1(void *commData) { low_free(commData); return FZ_OK; }

/* No image processing: an image file is copied as it is. */
API int ConvertImageFileF(const char *srcFileName, const char *destFileName, int imageNo, int imageFormat)
{
    (void)imageNo; (void)imageFormat;
    char *p = data_file(srcFileName, "");
    size_t n = 0;
    char *data = read_file(p, &n);
    int ok = data && is_image(data, n);
    free(data);
    free(p);
    return ok ? copy(srcFileName, destFileName) : FZ_NOTFOUND;
}

/* Logged image preImageNo (0 the newest) is the image file it measured; no other image is kept in
 * memory (no camera). */
API int ConvertImageFileM(int preImageNo, const char *destFileName, int imageNo, int imageFormat)
{
    GUARD;
    char *src = image_log_file(preImageNo);
    int r = src ? ConvertImageFileF(src, destFileName, imageNo, imageFormat) : FZ_NOTFOUND;
    free(src);
    return r;
}
