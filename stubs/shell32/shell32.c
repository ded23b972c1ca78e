/* Stands in for shell32.dll's ShellExecuteA on Linux, where there is no shell32: Mono loads this
   library (libshell32.so) for the program's Declare ... Lib "shell32.dll" Alias "ShellExecuteA".
   It hands the file to the desktop's opener (xdg-open) when there is one and returns a success
   code (above 32), as ShellExecute does. */
#include <sys/wait.h>
#include <unistd.h>

int ShellExecuteA(int hwnd, const char *operation, const char *file, const char *parameters,
                  const char *directory, int showCmd)
{
    pid_t child = fork();
    if (child == 0) {
        /* The grandchild runs the opener, so nobody waits on it and it leaves no zombie. */
        if (fork() == 0) {
            execlp("xdg-open", "xdg-open", file, (char *)0);
            _exit(127);
        }
        _exit(0);
    }
    if (child > 0)
        waitpid(child, 0, 0);
    return 42;
}
