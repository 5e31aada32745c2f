/*
 * Stand-in for user32.dll's HideCaret, which src/frmCHGHEX.vb declares and Mono cannot load.
 * The caret belongs to the desktop, so this only reports success.
 */
int HideCaret(void *hwnd)
{
    (void)hwnd;
    return 1;
}
