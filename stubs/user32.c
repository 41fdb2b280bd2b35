/* Stand-in for the two user32.dll functions that MainForm_Load calls to add its entries to the
   window's system menu. Mono has no user32, so this library (built as libuser32.so beside
   EasyCrypt.exe) answers in its place: there is no system menu, it prints each entry it is given. */
#include <stdio.h>

void *GetSystemMenu(void *hWnd, int bRevert)
{
    return hWnd;
}

int InsertMenu(void *hMenu, int wPosition, int wFlags, int wIDNewItem, const char *lpNewItem)
{
    fprintf(stderr, "user32 stand-in: system menu entry %d \"%s\" at %d\n", wIDNewItem, lpNewItem, wPosition);
    return 1;
}
