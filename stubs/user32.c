/* Stand-in for Windows' keyboard and window calls (user32, and kernel32's GetModuleHandle),
 * built as libuser32.so and libkernel32.so so that Mono loads it for RevLimiter. Only the called
 * functions are here. keybd_event prints each event on standard output, and a key-down flips that
 * key's toggle state. A low-level keyboard hook gets the key presses typed on standard input, one
 * virtual-key code a line (36 is Home), on the thread that set it, as Windows does: through a
 * control made on that thread, reached with Mono's embedding API. No window is found here. */
#include <dlfcn.h>
#include <pthread.h>
#include <stdint.h>
#include <stdio.h>
#include <stdlib.h>
#include <unistd.h>
#include <mono/metadata/appdomain.h>
#include <mono/metadata/assembly.h>
#include <mono/metadata/class.h>
#include <mono/metadata/object.h>
#include <mono/metadata/threads.h>

#define WH_KEYBOARD_LL 13
#define WM_KEYDOWN 0x100
#define KEYEVENTF_KEYUP 2

typedef intptr_t (*HOOKPROC)(int nCode, intptr_t wParam, intptr_t lParam);

static unsigned char toggled[256];
static HOOKPROC hook;
static uint32_t hook_thread;    /* a control made on the thread that set the hook */
static uint32_t deliver_invoker; /* a MethodInvoker that runs deliver */
static int pressed;

static void say(const char *call, int value)
{
    printf("%s %d\n", call, value);
    fflush(stdout);
}

/* Calls the hook with WM_KEYDOWN and a KBDLLHOOKSTRUCT whose first field is the pressed key. */
static void deliver(void)
{
    struct { uint32_t vkCode, scanCode, flags, time; uintptr_t dwExtraInfo; } info = { (uint32_t)pressed };
    if (hook)
        hook(0, WM_KEYDOWN, (intptr_t)&info);
}

/* Reads with read() rather than stdio, whose lock, held while waiting, would stop exit(). */
static int read_line(char *line, int size)
{
    int length = 0;
    char c;
    ssize_t got;
    while ((got = read(0, &c, 1)) == 1 && c != '\n')
        if (length < size - 1)
            line[length++] = c;
    line[length] = 0;
    return got == 1 || length > 0;
}

/* Runs deliver through Control.Invoke on the hook's thread, from a thread known to Mono only while
 * it lives, so that the reader waiting on standard input doesn't hold the runtime up at exit. */
static void *deliver_on_hook_thread(void *unused)
{
    MonoObject *control;
    void *args[1];
    mono_thread_attach(mono_get_root_domain());
    control = mono_gchandle_get_target(hook_thread);
    args[0] = mono_gchandle_get_target(deliver_invoker);
    mono_runtime_invoke(mono_class_get_method_from_name(mono_object_get_class(control), "Invoke", 1), control, args, NULL);
    mono_thread_detach(mono_thread_current());
    return NULL;
}

static void *read_keys(void *unused)
{
    char line[32];
    pthread_t delivery;
    while (read_line(line, sizeof line)) {
        pressed = atoi(line) & 255;
        pthread_create(&delivery, NULL, deliver_on_hook_thread, NULL);
        pthread_join(delivery, NULL);
        /* The hook sees the press before it flips the toggle state. */
        toggled[pressed] ^= 1;
    }
    return NULL;
}

/* Makes a control on the calling thread, through which the key presses reach the hook there. */
static void mark_hook_thread(void)
{
    MonoImage *forms = mono_image_loaded("System.Windows.Forms");
    MonoClass *control = mono_class_from_name(forms, "System.Windows.Forms", "Control");
    MonoObject *made = mono_object_new(mono_domain_get(), control);
    mono_runtime_object_init(made);
    mono_runtime_invoke(mono_class_get_method_from_name(control, "CreateControl", 0), made, NULL, NULL);
    if (hook_thread)
        mono_gchandle_free(hook_thread);
    hook_thread = mono_gchandle_new(made, 0);
    if (!deliver_invoker) {
        MonoClass *invoker = mono_class_from_name(forms, "System.Windows.Forms", "MethodInvoker");
        MonoClass *interop = mono_class_from_name(mono_get_corlib(), "System.Runtime.InteropServices", "Marshal");
        void *function = deliver;
        void *args[2] = { &function, mono_type_get_object(mono_domain_get(), mono_class_get_type(invoker)) };
        MonoMethod *make = mono_class_get_method_from_name(interop, "GetDelegateForFunctionPointer", 2);
        deliver_invoker = mono_gchandle_new(mono_runtime_invoke(make, NULL, args, NULL), 0);
    }
}

void keybd_event(uint8_t bVk, uint8_t bScan, uint32_t dwFlags, uintptr_t dwExtraInfo)
{
    int up = (dwFlags & KEYEVENTF_KEYUP) != 0;
    printf("keybd_event %d %s\n", bVk, up ? "up" : "down");
    fflush(stdout);
    if (!up)
        toggled[bVk] ^= 1;
}

short GetKeyState(int nVirtKey)
{
    return toggled[nVirtKey & 255];
}

void *SetWindowsHookExA(int idHook, HOOKPROC lpfn, void *hMod, int dwThreadId)
{
    static pthread_t reader;
    say("SetWindowsHookEx", idHook);
    if (idHook != WH_KEYBOARD_LL)
        return NULL;
    mark_hook_thread();
    hook = lpfn;
    if (!reader)
        pthread_create(&reader, NULL, read_keys, NULL);
    return &hook;
}

int UnhookWindowsHookEx(void *hhk)
{
    say("UnhookWindowsHookEx", hhk == &hook);
    hook = NULL;
    return 1;
}

intptr_t CallNextHookEx(void *hhk, int nCode, intptr_t wParam, intptr_t lParam)
{
    return 0;
}

int RegisterHotKey(void *hWnd, int id, unsigned fsModifiers, unsigned vk)
{
    say("RegisterHotKey", id);
    return 1;
}

int UnregisterHotKey(void *hWnd, int id)
{
    say("UnregisterHotKey", id);
    return 1;
}

/* kernel32: the program's own module. */
void *GetModuleHandleA(const char *lpModuleName)
{
    return dlopen(NULL, RTLD_LAZY);
}

/* This desktop has no window of the class searched for. */
intptr_t FindWindowExA(intptr_t hWndParent, intptr_t hWndChildAfter, const char *lpszClass, const char *lpszWindow)
{
    return 0;
}

int ShowWindow(intptr_t hWnd, int nCmdShow)
{
    return 0;
}
