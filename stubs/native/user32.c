/* A plain stand-in for Windows' user32 so that the program's code can run on Mono: CheckForm hides
   the caret of its subtotal and tax fields with HideCaret, which Mono does not have. Here it only
   reports success. Built by JallaTor/JallaTor.csproj, mapped in its App.config. */
int HideCaret(void *hWnd)
{
    (void)hWnd;
    return 1;
}
