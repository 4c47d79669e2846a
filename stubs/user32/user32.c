/* Stand-in for the ShowCursor function of Windows' user32.dll: Windows keeps a display
   counter that each call raises (show) or lowers (hide) and returns; the cursor shows while
   it is 0 or above. There is no cursor to hide here, only the counter. */
static int displayCount = 0;

int ShowCursor(int bShow)
{
    return bShow ? ++displayCount : --displayCount;
}
