/* Stand-in for the Windows DLLs that modTools declares: XBalloonMsgDll's XBalloonMsgShow and user32's
   GetFocus, GetParent and WindowFromPoint. The program's config (App.config) maps those libraries here
   under Mono, so the input checks run on Linux; no balloon tip is shown and no window is found. */
int XBalloonMsgShow(const char *title, const char *msg, int hCtrl, int hParent, int hInstance,
                    int hIcon, int useBalloonTips, int timeOutSeconds, int pRect, int subclassParent)
{
    return 0;
}

int GetFocus(void) { return 0; }

int GetParent(int hwnd) { return 0; }

void *WindowFromPoint(long long point) { return 0; }
