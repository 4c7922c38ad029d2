/* Stand-in for the two Windows DLL calls the program makes (a native library, since Mono has no
 * user32 or shell32): user32's GetSystemMetrics answers the screen size of the X display, and
 * shell32's ShellExecuteA starts the named program with its argument. The program's App.config
 * maps both DLL names to this library. */
#include <X11/Xlib.h>
#include <string.h>
#include <unistd.h>
#include <fcntl.h>
#include <strings.h>

/* SM_CXSCREEN (0) and SM_CYSCREEN (1): the width and height of the default screen; 0 for any
 * other index or when no display can be opened, as Windows answers 0 for an unknown index. */
int GetSystemMetrics(int index)
{
    Display *display = XOpenDisplay(NULL);
    int value = 0;
    if (display == NULL) return 0;
    if (index == 0) value = DisplayWidth(display, DefaultScreen(display));
    else if (index == 1) value = DisplayHeight(display, DefaultScreen(display));
    XCloseDisplay(display);
    return value;
}

/* Starts file with parameters as its one argument (none when empty), from directory when one is
 * given, and does not wait for it. A program named *.exe is a .NET program here and runs under
 * mono. Returns 42 once started (Windows: above 32 means success), 2 (file not found) when it
 * cannot start. */
int ShellExecuteA(int hwnd, const char *operation, const char *file, const char *parameters,
                  const char *directory, int showCommand)
{
    int status[2];
    pid_t pid;
    size_t length = strlen(file);
    int managed = length > 4 && strcasecmp(file + length - 4, ".exe") == 0;
    char *argv[4];
    int argc = 0;
    if (pipe(status) != 0) return 2;
    if (managed) argv[argc++] = "mono";
    argv[argc++] = (char *)file;
    if (parameters != NULL && parameters[0] != '\0') argv[argc++] = (char *)parameters;
    argv[argc] = NULL;
    pid = fork();
    if (pid < 0) return 2;
    if (pid == 0) {
        /* The child reports a failed exec through the pipe; a successful exec closes it. */
        close(status[0]);
        fcntl(status[1], F_SETFD, FD_CLOEXEC);
        if (directory != NULL && directory[0] != '\0' && chdir(directory) != 0) _exit(127);
        execvp(argv[0], argv);
        write(status[1], "x", 1);
        _exit(127);
    }
    close(status[1]);
    char failed;
    int started = read(status[0], &failed, 1) == 0;
    close(status[0]);
    return started ? 42 : 2;
}
