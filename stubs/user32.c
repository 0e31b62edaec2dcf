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
#include <stdlib.h>

#define WM_KEYDOWN 0x100
#define WM_KEYUP 0x101
#define LLKHF_UP 0x80

typedef intptr_t (*HOOKPROC)(int nCode, uintptr_t wParam, intptr_t lParam);

typedef struct {
    uint32_t vkCode, scanCode, flags, time;
    uintptr_t dwExtraInfo;
} KBDLLHOOKSTRUCT;

typedef struct {
    HOOKPROC proc;
    Display *ctrl, *data;
    XRecordContext context;
} Hook;

typedef struct {
    Hook *hook;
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
    call->hook->proc(0, call->message, (intptr_t)&call->kb);
    return NULL;
}

static void on_record(XPointer closure, XRecordInterceptData *data)
{
    Hook *hook = (Hook *)closure;
    xEvent *event = (xEvent *)data->data;
    int type = data->category == XRecordFromServer ? event->u.u.type & 0x7f : 0;
    if (type == KeyPress || type == KeyRelease) {
        Call call = { hook, type == KeyPress ? WM_KEYDOWN : WM_KEYUP, { 0 } };
        pthread_t thread;
        call.kb.vkCode = virtual_key(XkbKeycodeToKeysym(hook->ctrl, event->u.u.detail, 0, 0));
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
    Hook *hook = arg;
    XRecordEnableContext(hook->data, hook->context, on_record, (XPointer)hook);
    return NULL;
}

void *SetWindowsHookExW(int idHook, HOOKPROC lpfn, void *hmod, uint32_t dwThreadId)
{
    Hook *hook = calloc(1, sizeof *hook);
    XRecordClientSpec clients = XRecordAllClients;
    XRecordRange *range;
    pthread_t thread;

    if (!hook || !(hook->ctrl = XOpenDisplay(NULL)) || !(hook->data = XOpenDisplay(NULL)))
        return NULL;
    hook->proc = lpfn;
    range = XRecordAllocRange();
    range->device_events.first = KeyPress;
    range->device_events.last = KeyRelease;
    hook->context = XRecordCreateContext(hook->ctrl, 0, &clients, 1, &range, 1);
    XFree(range);
    XSync(hook->ctrl, False);
    if (!hook->context || pthread_create(&thread, NULL, record, hook) != 0)
        return NULL;
    pthread_detach(thread);
    return hook;
}

intptr_t CallNextHookEx(void *hhk, int nCode, uintptr_t wParam, intptr_t lParam)
{
    return 0;
}
