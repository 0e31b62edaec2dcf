/* user32 の代役（スタブ）: Windows の低レベルキーボードフック（SetWindowsHookExW,
   CallNextHookEx）だけを X11 の RECORD 拡張（libXtst）で実装する。
   ディスプレイ上のキーの押下・解放をすべて記録し、X の keysym を Windows の仮想キーコードに
   変えて、フック手続きを WM_KEYDOWN / WM_KEYUP と KBDLLHOOKSTRUCT で呼ぶ。
   src/VALNONIX.vbproj が Windows 以外で libuser32.so として出力先に作る（gcc, -lX11 -lXtst）。 */
#include <X11/Xlib.h>
#include <X11/XKBlib.h>
#include <X11/keysym.h>
#include <X11/Xproto.h>
#include <X11/extensions/record.h>
#include <pthread.h>
#include <stdint.h>

#define WM_KEYDOWN 0x100
#define WM_KEYUP 0x101
#define LLKHF_UP 0x80

typedef intptr_t (*HOOKPROC)(int nCode, uintptr_t wParam, intptr_t lParam);

typedef struct {
    uint32_t vkCode, scanCode, flags, time;
    uintptr_t dwExtraInfo;
} KBDLLHOOKSTRUCT;

/* プロセスのフックはすべて一つの記録スレッドから順に呼ぶ */
static struct {
    HOOKPROC procs[64];
    int count;
    Display *ctrl, *data;
    XRecordContext context;
} hooks;

typedef struct {
    uintptr_t message;
    KBDLLHOOKSTRUCT kb;
} Call;

static uint32_t virtual_key(KeySym sym)
{
    if (sym >= XK_a && sym <= XK_z) return 'A' + (sym - XK_a);
    if (sym >= XK_A && sym <= XK_Z) return 'A' + (sym - XK_A);
    if (sym >= XK_0 && sym <= XK_9) return '0' + (sym - XK_0);
    switch (sym) {
    case XK_Shift_L: return 0xA0;
    case XK_Shift_R: return 0xA1;
    case XK_Control_L: return 0xA2;
    case XK_Control_R: return 0xA3;
    case XK_Alt_L: return 0xA4;
    case XK_Alt_R: return 0xA5;
    }
    return 0;
}

/* 呼ぶたびに短命のスレッド（Mono に居残るネイティブスレッドはプロセスの終了を妨げる） */
static void *call_hook(void *arg)
{
    Call *call = arg;
    for (int i = 0; i < hooks.count; i++)
        hooks.procs[i](0, call->message, (intptr_t)&call->kb);
    return NULL;
}

static void on_record(XPointer closure, XRecordInterceptData *data)
{
    xEvent *event = (xEvent *)data->data;
    int type = data->category == XRecordFromServer ? event->u.u.type & 0x7f : 0;
    if (type == KeyPress || type == KeyRelease) {
        Call call = { type == KeyPress ? WM_KEYDOWN : WM_KEYUP, { 0 } };
        pthread_t thread;
        call.kb.vkCode = virtual_key(XkbKeycodeToKeysym(hooks.ctrl, event->u.u.detail, 0, 0));
        call.kb.scanCode = event->u.u.detail;
        call.kb.flags = type == KeyRelease ? LLKHF_UP : 0;
        call.kb.time = event->u.keyButtonPointer.time;
        if (pthread_create(&thread, NULL, call_hook, &call) == 0)
            pthread_join(thread, NULL);
    }
    XRecordFreeData(data);
}

static void *record(void *arg)
{
    XRecordEnableContext(hooks.data, hooks.context, on_record, NULL);
    return NULL;
}

void *SetWindowsHookExW(int idHook, HOOKPROC lpfn, void *hmod, uint32_t dwThreadId)
{
    XRecordClientSpec clients = XRecordAllClients;
    XRecordRange *range;
    pthread_t thread;

    if (hooks.count == 64)
        return NULL;
    if (!hooks.context) {
        if (!(hooks.ctrl = XOpenDisplay(NULL)) || !(hooks.data = XOpenDisplay(NULL)))
            return NULL;
        range = XRecordAllocRange();
        range->device_events.first = KeyPress;
        range->device_events.last = KeyRelease;
        hooks.context = XRecordCreateContext(hooks.ctrl, 0, &clients, 1, &range, 1);
        XFree(range);
        XSync(hooks.ctrl, False);
        if (!hooks.context || pthread_create(&thread, NULL, record, NULL) != 0)
            return NULL;
        pthread_detach(thread);
    }
    hooks.procs[hooks.count] = lpfn;
    return &hooks.procs[hooks.count++];
}

intptr_t CallNextHookEx(void *hhk, int nCode, uintptr_t wParam, intptr_t lParam)
{
    return 0;
}
