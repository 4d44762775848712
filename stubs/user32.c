/* Stand-in for Windows' user32.dll, which is not to be had under Mono: only HideCaret, the one
   function that FormStage declares. src/part.vbproj builds it into libuser32.so beside part.exe.
   Mono's forms draw no Windows caret in the read-only history box, so there is nothing to hide. */
int HideCaret(void *hwnd)
{
    (void)hwnd;
    return 1;
}
