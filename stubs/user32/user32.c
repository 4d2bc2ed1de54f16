/* Stand-in for the Windows user32 library: the two calls the Log window makes to grey out its
 * close box. Linux has no system menu, so both do nothing and return 0. Built as libuser32.so
 * next to the program by src/TalvoDex.vbproj. */
void *GetSystemMenu(void *hwnd, int bRevert) { return 0; }
int EnableMenuItem(void *hMenu, unsigned int wIDEnableItem, unsigned int wEnable) { return 0; }
