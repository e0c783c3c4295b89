/* Stand-in for SearchTreeForFile of the Windows DLL IMAGEHLP.DLL, built as libIMAGEHLP.DLL.so.
   A drive root "x:\" is searched as the folder /mnt/x; the first file whose name matches
   (ignoring case) is written into the output buffer, and the call returns 1, else 0. */
#define _XOPEN_SOURCE 700
#include <ctype.h>
#include <ftw.h>
#include <stdio.h>
#include <string.h>
#include <strings.h>

static const char *wanted;
static char *found;

static int visit(const char *path, const struct stat *st, int type, struct FTW *ftw)
{
    (void)st;
    if (type == FTW_F && strcasecmp(path + ftw->base, wanted) == 0) {
        snprintf(found, 260, "%s", path);
        return 1;
    }
    return 0;
}

int SearchTreeForFile(const char *root, const char *name, char *output)
{
    char folder[16];
    if (!root || !name || !output || !isalpha((unsigned char)root[0]) || root[1] != ':')
        return 0;
    snprintf(folder, sizeof folder, "/mnt/%c", tolower((unsigned char)root[0]));
    wanted = name;
    found = output;
    return nftw(folder, visit, 16, FTW_PHYS) == 1;
}
