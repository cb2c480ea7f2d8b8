/* Stand-in game: `game NAME IMAGE` runs as a process named NAME whose memory from 0x10000 up to
   0x7FFF0000 is the file IMAGE mapped shared (make it with `truncate -s 2G IMAGE`). A value written
   into IMAGE at offset X is what an editor reads at address X, and what an editor writes lands in
   IMAGE. It waits until it is killed. */
#define _GNU_SOURCE
#include <fcntl.h>
#include <stdio.h>
#include <sys/mman.h>
#include <sys/prctl.h>
#include <unistd.h>

#define LOW 0x10000UL
#define HIGH 0x7FFF0000UL

int main(int argc, char **argv)
{
    int fd;
    void *p;
    if (argc != 3) {
        fprintf(stderr, "usage: game NAME IMAGE\n");
        return 2;
    }
    prctl(PR_SET_NAME, argv[1], 0, 0, 0);
    prctl(PR_SET_PTRACER, PR_SET_PTRACER_ANY, 0, 0, 0);
    fd = open(argv[2], O_RDWR);
    if (fd < 0) {
        perror(argv[2]);
        return 1;
    }
    p = mmap((void *)LOW, HIGH - LOW, PROT_READ | PROT_WRITE, MAP_SHARED | MAP_FIXED_NOREPLACE, fd, LOW);
    if (p != (void *)LOW) {
        perror("mmap");
        return 1;
    }
    for (;;)
        pause();
}
