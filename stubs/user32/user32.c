/* Stand-in for the three user32 hook calls that src/Menu.vb declares, which throw under Mono.
   It keeps the one hook procedure it is handed; PlayKeyEvent plays a key event into it, as
   Windows would. */
typedef struct { int vkCode, scanCode, flags, time, dwExtraInfo; } KBDLLHOOKSTRUCT;
typedef int (*HOOKPROC)(int nCode, int wParam, KBDLLHOOKSTRUCT *lParam);

static HOOKPROC hook;
static long handle;

void *SetWindowsHookExA(int idHook, HOOKPROC lpfn, void *hMod, int dwThreadId)
{
    hook = lpfn;
    return (void *)++handle;
}

int UnhookWindowsHookEx(void *hHook)
{
    if (hHook != (void *)handle || !hook)
        return 0;
    hook = 0;
    return 1;
}

int CallNextHookEx(void *hHook, int nCode, int wParam, KBDLLHOOKSTRUCT *lParam)
{
    return 0;
}

/* Returns the hook's answer, or -1 when no hook is set. */
int PlayKeyEvent(int message, int vkCode, int flags)
{
    KBDLLHOOKSTRUCT key = { vkCode, 0, flags, 0, 0 };
    return hook ? hook(0, message, &key) : -1;
}
