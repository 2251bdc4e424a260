/* Stand-in for the Windows DLL user32.dll, which this machine does not have. Mono loads
 * libuser32.so from the program's folder for the program's "user32.dll" declarations.
 * Every call is written to standard error. There are no windows here: FindWindow finds none,
 * and RegisterWindowMessage gives each name its own id from 0xC000 up. The low-level keyboard
 * hook gets its key events from the file or FIFO that QUICKKEY_PAD names, a line each:
 * "<virtual-key code> down" or "<virtual-key code> up". */
#include <fcntl.h>
#include <poll.h>
#include <pthread.h>
#include <stdio.h>
#include <stdlib.h>
#include <string.h>
#include <sys/stat.h>
#include <time.h>
#include <unistd.h>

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

/* Reads the pad's lines and hands each to the hook procedure, until the end of a file or until
 * the hook is removed. A FIFO is opened for reading and writing, so that it stays open between
 * writers. */
static int wake[2] = {-1, -1};

static void *read_pad(void *path) {
    struct stat st;
    char buf[256], state[16];
    size_t len = 0;
    ssize_t got;
    int vk, fd;
    if (stat(path, &st) != 0 || (fd = open(path, S_ISFIFO(st.st_mode) ? O_RDWR : O_RDONLY)) < 0) {
        fprintf(stderr, "user32: cannot read QUICKKEY_PAD %s\n", (char *)path);
        return NULL;
    }
    for (;;) {
        struct pollfd fds[2] = {{fd, POLLIN, 0}, {wake[0], POLLIN, 0}};
        char *end;
        if (poll(fds, 2, -1) < 0 || fds[1].revents != 0 || hook_proc == NULL)
            break;
        if ((got = read(fd, buf + len, sizeof buf - 1 - len)) <= 0)
            break;
        len += got;
        buf[len] = '\0';
        while ((end = strchr(buf, '\n')) != NULL) {
            HOOKPROC proc = hook_proc;
            KBDLLHOOKSTRUCT key = {0};
            *end = '\0';
            if (proc != NULL && sscanf(buf, "%d %15s", &vk, state) == 2) {
                key.vkCode = vk;
                key.flags = strcmp(state, "up") == 0 ? LLKHF_UP : 0;
                key.time = (int)time(NULL);
                proc(0, (void *)(long)(key.flags ? WM_KEYUP : WM_KEYDOWN), &key);
            }
            len -= end + 1 - buf;
            memmove(buf, end + 1, len + 1);
        }
        if (len == sizeof buf - 1)
            len = 0;
    }
    close(fd);
    return NULL;
}

void *SetWindowsHookExA(int idHook, HOOKPROC proc, void *hMod, int threadId) {
    pthread_t reader;
    char *pad = getenv("QUICKKEY_PAD");
    fprintf(stderr, "user32: SetWindowsHookEx id=%d pad=%s\n", idHook, pad ? pad : "(none)");
    hook_proc = proc;
    if (pad != NULL && *pad != '\0' && pipe(wake) == 0 && pthread_create(&reader, NULL, read_pad, pad) == 0)
        pthread_detach(reader);
    return (void *)&hook_proc;
}

/* Ends the reader too: the program's runtime waits for it before the program ends. */
int UnhookWindowsHookEx(void *hook) {
    fprintf(stderr, "user32: UnhookWindowsHookEx\n");
    hook_proc = NULL;
    if (wake[1] >= 0)
        write(wake[1], "", 1);
    return 1;
}

void *CallNextHookEx(void *hook, int nCode, void *wParam, void *lParam) {
    fprintf(stderr, "user32: CallNextHookEx vk=%d\n", ((KBDLLHOOKSTRUCT *)lParam)->vkCode);
    return NULL;
}
