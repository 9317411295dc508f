/*
 * Stand-in for the three calls the program makes into Windows' user32.dll (FlashWindowEx,
 * RegisterHotKey, UnregisterHotKey), built as libuser32.so beside the exe so that Mono finds
 * it for "user32.dll". Each call is printed to stdout and reports success (nonzero).
 */
#include <stdint.h>
#include <stdio.h>

/* Form1.FLASHWINFO: five Int32 fields, passed ByRef. */
typedef struct {
    int32_t cbSize;
    int32_t hWnd;
    int32_t dwFlags;
    int32_t uCount;
    int32_t dwTimeout;
} FLASHWINFO;

int32_t FlashWindowEx(const FLASHWINFO *pfwi)
{
    printf("[user32] FlashWindowEx(cbSize=%d, hWnd=0x%x, dwFlags=%d, uCount=%d, dwTimeout=%d)\n",
           pfwi->cbSize, (unsigned)pfwi->hWnd, pfwi->dwFlags, pfwi->uCount, pfwi->dwTimeout);
    fflush(stdout);
    return 1;
}

int32_t RegisterHotKey(intptr_t hWnd, int32_t id, uint32_t fsModifiers, uint32_t vk)
{
    printf("[user32] RegisterHotKey(hWnd=0x%lx, id=%d, fsModifiers=0x%x, vk=0x%x)\n",
           (unsigned long)hWnd, id, fsModifiers, vk);
    fflush(stdout);
    return 1;
}

int32_t UnregisterHotKey(intptr_t hWnd, int32_t id)
{
    printf("[user32] UnregisterHotKey(hWnd=0x%lx, id=%d)\n", (unsigned long)hWnd, id);
    fflush(stdout);
    return 1;
}
