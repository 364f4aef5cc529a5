/* Stand-in for the two shell32.dll calls of the optimizer's recycle bin step, built as
   libshell32.so beside the program so that Mono finds it for "shell32.dll".
   SHEmptyRecycleBinA empties this machine's desktop trash ($XDG_DATA_HOME/Trash, else
   ~/.local/share/Trash); SHUpdateRecycleBinIcon has no icon to refresh here. */
#define _XOPEN_SOURCE 500
#include <ftw.h>
#include <stdio.h>
#include <stdlib.h>

static int remove_entry(const char *path, const struct stat *st, int flag, struct FTW *ftw)
{
    return ftw->level > 0 ? remove(path) : 0; /* everything inside files/ and info/ */
}

int SHEmptyRecycleBinA(int hwnd, const char *root, int flags)
{
    char trash[4096], folder[4200];
    const char *data = getenv("XDG_DATA_HOME"), *home = getenv("HOME");
    if (data && *data) snprintf(trash, sizeof trash, "%s/Trash", data);
    else snprintf(trash, sizeof trash, "%s/.local/share/Trash", home ? home : "");
    snprintf(folder, sizeof folder, "%s/files", trash);
    nftw(folder, remove_entry, 16, FTW_DEPTH | FTW_PHYS);
    snprintf(folder, sizeof folder, "%s/info", trash);
    nftw(folder, remove_entry, 16, FTW_DEPTH | FTW_PHYS);
    return 0;
}

int SHUpdateRecycleBinIcon(void)
{
    return 0;
}
