/* Stand-in for the Windows user32 calls that Frm_ポップアップ makes (SetWindowPos, GetWindowLong,
 * SetWindowLong), built as libuser32.so for Mono's DllImport. There are no Win32 windows under
 * Mono's X11 forms, so each call only gives the plain answer: success, and no extended style. */
int SetWindowPos(void *hwnd, void *after, int x, int y, int cx, int cy, unsigned int flags)
{
    return 1;
}

int GetWindowLong(void *hwnd, int index)
{
    return 0;
}

int SetWindowLong(void *hwnd, int index, void *value)
{
    return 0;
}
