/* Stand-in for shell32.dll's ShellExecuteA, built as libshell32.so next to Zaltarex.exe, where
 * Mono finds it for "shell32.dll". It does what the "open" verb does: a URL, or a file that is not
 * executable, goes to xdg-open; an executable file, or a program found on PATH (as name or
 * name.exe), is started with lpParameters split on spaces, in lpDirectory; a file ending in .exe is
 * started with mono. Backslashes become slashes. It doesn't wait for the program. Like
 * ShellExecute it returns a value above 32 when the program started, and 32 or less when not. */
#define _GNU_SOURCE
#include <fcntl.h>
#include <limits.h>
#include <stdio.h>
#include <stdlib.h>
#include <string.h>
#include <strings.h>
#include <sys/stat.h>
#include <sys/wait.h>
#include <unistd.h>

#define SE_ERR_FNF 2
#define SE_ERR_ACCESSDENIED 5
#define STARTED 42

static char *slashes(const char *s)
{
    char *copy = strdup(s ? s : ""), *p;
    for (p = copy; *p; p++)
        if (*p == '\\')
            *p = '/';
    return copy;
}

static int executable(const char *path)
{
    struct stat st;
    return stat(path, &st) == 0 && S_ISREG(st.st_mode) && access(path, X_OK) == 0;
}

static int ends_with_exe(const char *path)
{
    size_t n = strlen(path);
    return n > 4 && strcasecmp(path + n - 4, ".exe") == 0;
}

/* Looks for name, then name.exe, in each folder of PATH; a hit is written to found. */
static int on_path(const char *name, char *found)
{
    char *path = strdup(getenv("PATH") ? getenv("PATH") : ""), *dir, *rest = path;
    int hit = 0;
    while (!hit && (dir = strtok_r(rest, ":", &rest)) != NULL) {
        snprintf(found, PATH_MAX, "%s/%s", dir, name);
        hit = executable(found) || (ends_with_exe(found) && access(found, R_OK) == 0);
        if (!hit) {
            snprintf(found, PATH_MAX, "%s/%s.exe", dir, name);
            hit = access(found, R_OK) == 0;
        }
    }
    free(path);
    return hit;
}

/* Starts argv in directory without waiting for it: a grandchild runs it, so no zombie is left,
 * and a pipe that closes on exec tells whether it started. */
static int spawn(char **argv, const char *directory)
{
    int status, fd[2];
    char byte;
    pid_t child;
    if (pipe2(fd, O_CLOEXEC) != 0)
        return 0;
    child = fork();
    if (child == 0) {
        setsid();
        if (fork() == 0) {
            if (*directory == '\0' || chdir(directory) == 0)
                execvp(argv[0], argv);
            if (write(fd[1], "x", 1) < 0)
                _exit(126);
            _exit(127);
        }
        _exit(0);
    }
    close(fd[1]);
    if (child > 0)
        waitpid(child, &status, 0);
    status = child > 0 && read(fd[0], &byte, 1) == 0;
    close(fd[0]);
    return status;
}

void *ShellExecuteA(void *hwnd, const char *operation, const char *file, const char *parameters,
                    const char *directory, int show)
{
    char *name = slashes(file), *params = slashes(parameters), *dir = slashes(directory);
    char *argv[64], path[PATH_MAX], *word, *rest = params;
    int argc = 0, started = 0, found;
    (void)hwnd; (void)operation; (void)show;

    if (strstr(name, "://") != NULL || strncasecmp(name, "mailto:", 7) == 0) {
        found = 1;
        strncpy(path, name, PATH_MAX - 1);
        path[PATH_MAX - 1] = '\0';
    } else {
        found = realpath(name, path) != NULL || (strchr(name, '/') == NULL && on_path(name, path));
    }
    if (found) {
        if (ends_with_exe(path))
            argv[argc++] = "mono";
        else if (!executable(path))
            argv[argc++] = "xdg-open";
        argv[argc++] = path;
        while (argc < 63 && (word = strtok_r(rest, " ", &rest)) != NULL)
            argv[argc++] = word;
        argv[argc] = NULL;
        started = spawn(argv, dir);
    }
    free(name);
    free(params);
    free(dir);
    return (void *)(long)(!found ? SE_ERR_FNF : started ? STARTED : SE_ERR_ACCESSDENIED);
}
