/* Stand-in for the tunnel client cl.exe and the proxifier DirectCap.exe (widecap.exe links to it):
   prints its arguments and stays running until it is ended, since the launcher finds it by process name.
   It is native because Mono names a managed program mono-sgen. */
#include <stdio.h>
#include <unistd.h>

int main(int argc, char **argv)
{
    for (int i = 0; i < argc; i++)
        printf("%s%s", i ? " " : "", argv[i]);
    printf("\n");
    fflush(stdout);
    for (;;)
        pause();
}
