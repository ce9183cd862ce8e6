/* Stand-in for Windows' desktop window manager library (dwmapi.dll), for running BlurMe under Mono.
   Nothing is drawn: each window's attributes are kept so that DwmGetWindowAttribute reads back
   what DwmSetWindowAttribute last set. Built by Directory.Build.targets as libdwmapi.so. */
#include <string.h>

#define S_OK 0
#define E_INVALIDARG ((int)0x80070057)
#define E_OUTOFMEMORY ((int)0x8007000E)
#define MAX_SETTINGS 256

typedef struct { void *hwnd; unsigned attribute; int value; } Setting;

static Setting settings[MAX_SETTINGS];
static int count;

static Setting *find(void *hwnd, unsigned attribute)
{
    for (int i = 0; i < count; i++)
        if (settings[i].hwnd == hwnd && settings[i].attribute == attribute)
            return &settings[i];
    return 0;
}

int DwmExtendFrameIntoClientArea(void *hwnd, const void *margins)
{
    return S_OK;
}

int DwmSetWindowAttribute(void *hwnd, unsigned attribute, const void *value, unsigned size)
{
    Setting *setting = find(hwnd, attribute);
    if (size != sizeof(int))
        return E_INVALIDARG;
    if (!setting) {
        if (count == MAX_SETTINGS)
            return E_OUTOFMEMORY;
        setting = &settings[count++];
        setting->hwnd = hwnd;
        setting->attribute = attribute;
    }
    memcpy(&setting->value, value, sizeof(int));
    return S_OK;
}

int DwmGetWindowAttribute(void *hwnd, unsigned attribute, void *value, unsigned size)
{
    Setting *setting = find(hwnd, attribute);
    if (!setting || size != sizeof(int))
        return E_INVALIDARG;
    memcpy(value, &setting->value, sizeof(int));
    return S_OK;
}
