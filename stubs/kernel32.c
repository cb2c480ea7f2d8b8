/* Stand-in for the Windows DLLs kernel32 and user32, which Mono cannot load off Windows.
   Built as libkernel32.so, libuser32.so and libUser32.so beside bellera.exe.
   A process handle is a file descriptor on /proc/<pid>/mem, never 0 (0 fails, as on Windows);
   addresses are unsigned 32-bit. */
#define _GNU_SOURCE
#include <fcntl.h>
#include <stdint.h>
#include <stdio.h>
#include <unistd.h>

int OpenProcess(int access, int inherit, int pid)
{
    char path[64];
    int fd;
    (void)access; (void)inherit;
    if (pid <= 0)
        return 0;
    snprintf(path, sizeof path, "/proc/%d/mem", pid);
    fd = open(path, O_RDWR | O_CLOEXEC);
    if (fd == 0) { fd = fcntl(0, F_DUPFD_CLOEXEC, 1); close(0); }
    return fd < 0 ? 0 : fd;
}

int ReadProcessMemory(int handle, int address, void *buffer, int size, int done)
{
    (void)done;
    return handle > 0 && pread(handle, buffer, size, (off_t)(uint32_t)address) == size;
}

int WriteProcessMemory(int handle, int address, void *buffer, int size, int done)
{
    (void)done;
    return handle > 0 && pwrite(handle, buffer, size, (off_t)(uint32_t)address) == size;
}

int CloseHandle(int handle)
{
    if (handle <= 0)
        return 0;
    return close(handle) == 0;
}

/* There is no global hotkey here: registering answers success and does nothing. */
int RegisterHotKey(int window, int id, int modifiers, int key)
{
    (void)window; (void)id; (void)modifiers; (void)key;
    return 1;
}

int UnregisterHotKey(int window, int id)
{
    (void)window; (void)id;
    return 1;
}
