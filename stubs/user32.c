/* Stand-in for the Windows DLL user32.dll, which this machine does not have. Mono loads
 * libuser32.so from the program's folder for the program's "user32.dll" declarations.
 * Every call is written to standard error. There are no windows here: FindWindow finds none,
 * and RegisterWindowMessage gives each name its own id from 0xC000 up. The low-level keyboard
 * hook gets its key events from the file or FIFO that QUICKKEY_PAD names, a line each:
 * "<virtual-key code> down" or "<virtual-key code> up". */
#include <pthread.h>
#include <stdio.h>
#include <stdlib.h>
#include <string.h>
#include <sys/stat.h>
#include <time.h>

typedef struct { int vkCode, scanCode, flags, time; void *dwExtraInfo; } KBDLLHOOKSTRUCT;
typedef void *(*HOOKPROC)(int nCode, void *wParam, void *lParam);

#define WM_KEYDOWN 0x100
#define WM_KEYUP 0x101
#define LLKHF_UP 0x80

static HOOKPROC hook_proc;
static pthread_mutex_t names_lock = PTHREAD_MUTEX_INITIALIZER;
static char *names[256];
static int name_count;

int ReleaseCapture(void) {
    fprintf(stderr, "user32: ReleaseCapture\n");
    return 1;
}

int SendMessageA(int hWnd, int msg, int wParam, int lParam) {
    fprintf(stderr, "user32: SendMessage hWnd=0x%X msg=0x%X wParam=%d lParam=0x%X\n", hWnd, msg, wParam, lParam);
    return 0;
}

void *FindWindowA(const char *className, const char *windowName) {
    fprintf(stderr, "user32: FindWindow class=%s window=%s: none\n", className ? className : "(null)",
            windowName ? windowName : "(null)");
    return NULL;
}

int RegisterWindowMessageA(const char *name) {
    int i;
    pthread_mutex_lock(&names_lock);
    for (i = 0; i < name_count && strcmp(names[i], name) != 0; i++)
        ;
    if (i == name_count && name_count < 256)
        names[name_count++] = strdup(name);
    pthread_mutex_unlock(&names_lock);
    fprintf(stderr, "user32: RegisterWindowMessage %s = 0x%X\n", name, 0xC000 + i);
    return 0xC000 + i;
}

void keybd_event(unsigned char vk, unsigned char scan, int flags, void *extraInfo) {
    fprintf(stderr, "user32: keybd_event vk=0x%02X %s\n", vk, (flags & 2) ? "up" : "down");
}

/* Reads the pad's lines and hands each to the hook procedure while the hook is set. A FIFO is
 * opened for reading and writing, so that it stays open between writers. */
static void *read_pad(void *path) {
    struct stat st;
    char line[64], state[16];
    int vk;
    FILE *pad;
    if (stat(path, &st) != 0 || (pad = fopen(path, S_ISFIFO(st.st_mode) ? "r+" : "r")) == NULL) {
        fprintf(stderr, "user32: cannot read QUICKKEY_PAD %s\n", (char *)path);
        return NULL;
    }
    while (fgets(line, sizeof line, pad) != NULL) {
        HOOKPROC proc = hook_proc;
        KBDLLHOOKSTRUCT key = {0};
        if (sscanf(line, "%d %15s", &vk, state) != 2 || proc == NULL)
            continue;
        key.vkCode = vk;
        key.flags = strcmp(state, "up") == 0 ? LLKHF_UP : 0;
        key.time = (int)time(NULL);
        proc(0, (void *)(long)(key.flags ? WM_KEYUP : WM_KEYDOWN), &key);
    }
    fclose(pad);
    return NULL;
}

void *SetWindowsHookExA(int idHook, HOOKPROC proc, void *hMod, int threadId) {
    pthread_t reader;
    char *pad = getenv("QUICKKEY_PAD");
    fprintf(stderr, "user32: SetWindowsHookEx id=%d pad=%s\n", idHook, pad ? pad : "(none)");
    hook_proc = proc;
    if (pad != NULL && *pad != '\0' && pthread_create(&reader, NULL, read_pad, pad) == 0)
        pthread_detach(reader);
    return (void *)&hook_proc;
}

int UnhookWindowsHookEx(void *hook) {
    fprintf(stderr, "user32: UnhookWindowsHookEx\n");
    hook_proc = NULL;
    return 1;
}

void *CallNextHookEx(void *hook, int nCode, void *wParam, void *lParam) {
    fprintf(stderr, "user32: CallNextHookEx vk=%d\n", ((KBDLLHOOKSTRUCT *)lParam)->vkCode);
    return NULL;
}
