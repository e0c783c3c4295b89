/* Stand-in for the redirector service's programs that the launcher runs with Shell, told apart by
   their arguments (the build copies it under each name):
     JalmeVoLSP.exe -b -d X.dll   an LSP installer: ends at once
     JalmeVo.exe /Auto /Service   installs the service named after this file, stopped
     sc start NAME                starts an installed service
     JalmevoUpdate.exe            the updater: says that it was asked to update, in update.log
   A service's state is its status number (1 stopped, 4 running) in ~/.config/services/NAME,
   where the System.ServiceProcess stand-in reads it. Native, so that it is done before the
   launcher's next step. */
#include <ctype.h>
#include <stdio.h>
#include <stdlib.h>
#include <string.h>
#include <sys/stat.h>
#include <unistd.h>

static void state_path(char *out, size_t size, const char *name)
{
    const char *config = getenv("XDG_CONFIG_HOME");
    char folder[4096];
    if (config && *config)
        snprintf(folder, sizeof folder, "%s", config);
    else
        snprintf(folder, sizeof folder, "%s/.config", getenv("HOME") ? getenv("HOME") : ".");
    mkdir(folder, 0755);
    int n = snprintf(out, size, "%s/services", folder);
    mkdir(out, 0755);
    snprintf(out + n, size - n, "/%s", name);
    for (char *c = out + n + 1; *c; c++)
        *c = (char)tolower((unsigned char)*c);
}

static int write_text(const char *path, const char *mode, const char *text)
{
    FILE *f = fopen(path, mode);
    if (!f)
        return 1;
    fputs(text, f);
    return fclose(f) != 0;
}

int main(int argc, char **argv)
{
    char path[4200];
    if (argc == 1) {
        puts("asked to update the launcher");
        return write_text("update.log", "a", "asked to update the launcher\n");
    }
    if (argc >= 3 && strcmp(argv[1], "/Auto") == 0 && strcmp(argv[2], "/Service") == 0) {
        char name[256];
        const char *base = strrchr(argv[0], '/') ? strrchr(argv[0], '/') + 1 : argv[0];
        snprintf(name, sizeof name, "%s", base);
        char *dot = strrchr(name, '.');
        if (dot)
            *dot = 0;
        state_path(path, sizeof path, name);
        return access(path, F_OK) == 0 ? 0 : write_text(path, "w", "1");
    }
    if (argc >= 3 && strcmp(argv[1], "start") == 0) {
        state_path(path, sizeof path, argv[2]);
        if (access(path, F_OK) != 0) {
            puts("[SC] StartService: OpenService FAILED 1060: The specified service does not exist as an installed service.");
            return 1060 & 0xff;
        }
        return write_text(path, "w", "4");
    }
    return 0;
}
