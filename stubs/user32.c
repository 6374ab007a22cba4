/* Stand-in for the Windows user32.dll that Tile mixer calls (Form1.vb, Form1.Startup.vb,
   Form1.BackgroundWorker.vb).
   Built into libuser32.so beside the program, where Mono finds it for "user32" and "user32.dll".
   GetSystemMetrics answers a window border thickness for SM_CXFRAME (32) and 0 otherwise;
   GetSystemMenu and EnableMenuItem change nothing. */
int GetSystemMetrics(int index) { return index == 32 ? 4 : 0; }
void *GetSystemMenu(void *hwnd, int revert) { return 0; }
int EnableMenuItem(void *menu, unsigned int item, unsigned int enable) { return 0; }
