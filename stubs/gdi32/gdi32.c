/*
 * Stand-in for GetDeviceCaps of the Windows gdi32.dll, which RenlaZo's MainForm declares
 * (MainForm.vb) and calls from Pixel_load (MainForm.3.vb) on every family click to read the
 * screen's pixels per inch. Mono maps gdi32 to libgdiplus, which has no GetDeviceCaps; RenlaZo's
 * App.config maps gdi32.dll to this library (libgdi32.so) instead.
 *
 * The display is taken as the usual 96 dots per inch in both directions; any other capability
 * answers 0.
 */

#define LOGPIXELSX 88
#define LOGPIXELSY 90

int GetDeviceCaps(void *hdc, int nIndex)
{
    (void)hdc;
    if (nIndex == LOGPIXELSX || nIndex == LOGPIXELSY)
        return 96;
    return 0;
}
