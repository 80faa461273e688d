/* Stand-in for the Windows user32.dll, as libuser32.so for Mono: the global hotkey service
 * (RegisterHotKey, UnregisterHotKey) on the X display, and keybd_event.
 * A registered key is grabbed on the root window; when it is pressed, WM_HOTKEY is posted to
 * the window the way Mono's Windows Forms takes a posted message: an X ClientMessage of type
 * "_SWF_PostMessageAtom" with data.l = {hwnd, message, wParam, lParam}. */
#include <pthread.h>
#include <poll.h>
#include <X11/Xlib.h>
#include <X11/keysym.h>

#define MOD_ALT 0x1
#define MOD_CONTROL 0x2
#define MOD_SHIFT 0x4
#define WM_HOTKEY 0x312
#define MAX_HOTKEYS 64

struct hotkey { int used; unsigned long hwnd; int id; int modifiers; int vk; KeyCode keycode; unsigned int mask; };

static struct hotkey hotkeys[MAX_HOTKEYS];
static Display *display;
static pthread_mutex_t lock = PTHREAD_MUTEX_INITIALIZER;
static pthread_t listener;

static KeySym keysym_of(int vk)
{
    switch (vk) {
    case 0x78: return XK_F9;
    case 0x79: return XK_F10;
    case 0x7A: return XK_F11;
    case 0x91: return XK_Scroll_Lock;
    case 0x2C: return XK_Print;
    }
    return NoSymbol;
}

static unsigned int mask_of(int modifiers)
{
    return ((modifiers & MOD_ALT) ? Mod1Mask : 0) | ((modifiers & MOD_CONTROL) ? ControlMask : 0) |
           ((modifiers & MOD_SHIFT) ? ShiftMask : 0);
}

/* Grabs or releases the key with and without Caps Lock and Num Lock, which Windows ignores. */
static void grab(struct hotkey *h, int on)
{
    static const unsigned int locks[] = { 0, LockMask, Mod2Mask, LockMask | Mod2Mask };
    Window root = DefaultRootWindow(display);
    int i;

    for (i = 0; i < 4; i++) {
        if (on)
            XGrabKey(display, h->keycode, h->mask | locks[i], root, False, GrabModeAsync, GrabModeAsync);
        else
            XUngrabKey(display, h->keycode, h->mask | locks[i], root);
    }
    XSync(display, False);
}

static void post_hotkey(struct hotkey *h)
{
    XEvent ev = { 0 };

    ev.xclient.type = ClientMessage;
    ev.xclient.window = h->hwnd;
    ev.xclient.message_type = XInternAtom(display, "_SWF_PostMessageAtom", False);
    ev.xclient.format = 32;
    ev.xclient.data.l[0] = h->hwnd;
    ev.xclient.data.l[1] = WM_HOTKEY;
    ev.xclient.data.l[2] = h->id;
    ev.xclient.data.l[3] = (h->vk << 16) | h->modifiers;
    XSendEvent(display, h->hwnd, False, NoEventMask, &ev);
    XFlush(display);
}

static void *listen_keys(void *unused)
{
    struct pollfd fd = { ConnectionNumber(display), POLLIN, 0 };
    const unsigned int modifier_masks = Mod1Mask | ControlMask | ShiftMask;
    XEvent ev;
    int i;

    for (;;) {
        poll(&fd, 1, 100);
        pthread_mutex_lock(&lock);
        while (XPending(display)) {
            XNextEvent(display, &ev);
            if (ev.type != KeyPress)
                continue;
            for (i = 0; i < MAX_HOTKEYS; i++) {
                if (hotkeys[i].used && hotkeys[i].keycode == ev.xkey.keycode &&
                    hotkeys[i].mask == (ev.xkey.state & modifier_masks)) {
                    post_hotkey(&hotkeys[i]);
                    break;
                }
            }
        }
        pthread_mutex_unlock(&lock);
    }
    return unused;
}

/* Returns nonzero on success; 0 when the key is not known or the combination is taken. */
int RegisterHotKey(void *hwnd, int id, int fsModifiers, int vk)
{
    KeySym keysym = keysym_of(vk);
    int i, free_slot = -1, result = 0;

    pthread_mutex_lock(&lock);
    if (display == NULL && (display = XOpenDisplay(NULL)) != NULL)
        pthread_create(&listener, NULL, listen_keys, NULL);
    if (display == NULL || keysym == NoSymbol)
        goto done;
    for (i = 0; i < MAX_HOTKEYS; i++) {
        if (hotkeys[i].used && hotkeys[i].vk == vk && hotkeys[i].modifiers == (fsModifiers & 0x7))
            goto done;
        if (!hotkeys[i].used && free_slot < 0)
            free_slot = i;
    }
    if (free_slot < 0)
        goto done;
    hotkeys[free_slot] = (struct hotkey) { 1, (unsigned long)hwnd, id, fsModifiers & 0x7, vk,
                                           XKeysymToKeycode(display, keysym), mask_of(fsModifiers) };
    grab(&hotkeys[free_slot], 1);
    result = 1;
done:
    pthread_mutex_unlock(&lock);
    return result;
}

/* Returns nonzero on success; 0 when the window has no hotkey of that id. */
int UnregisterHotKey(void *hwnd, int id)
{
    int i, result = 0;

    pthread_mutex_lock(&lock);
    for (i = 0; i < MAX_HOTKEYS; i++) {
        if (hotkeys[i].used && hotkeys[i].hwnd == (unsigned long)hwnd && hotkeys[i].id == id) {
            hotkeys[i].used = 0;
            grab(&hotkeys[i], 0);
            result = 1;
            break;
        }
    }
    pthread_mutex_unlock(&lock);
    return result;
}

/* Takes the key event. On Windows a PrintScreen press copies the screen to the clipboard;
 * Mono's clipboard carries no images, so nothing is done with it here. */
void keybd_event(unsigned char bVk, unsigned char bScan, unsigned int dwFlags, void *dwExtraInfo)
{
}
