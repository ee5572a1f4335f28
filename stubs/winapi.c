/*
 * Stand-in for the Windows DLLs that the toolbox calls and that these machines lack: advapi32
 * LogonUser, kernel32 CloseHandle and mpr WNetAddConnection2A / WNetCancelConnection2A. Mono maps
 * those DLL names to this library with the <dllmap> entries of each program's App.config.
 *
 * LogonUser is a plain sign-in stand-in: a user name that is an account of this machine signs on
 * and gets that account's uid as its token (what Mono's WindowsIdentity takes on Linux); domain
 * and password are not checked. A drive mapping is a link, named like the local name ("K:") in
 * the current folder, to the folder that stands for the share: the UNC path with its backslashes
 * turned into slashes, where MONO_IOMAP=all sends \\host\c$\... (the folder /host/c$).
 */
#include <errno.h>
#include <pwd.h>
#include <stdint.h>
#include <string.h>
#include <sys/stat.h>
#include <unistd.h>

#define ERROR_LOGON_FAILURE 1326
#define ERROR_BAD_NET_NAME 67
#define ERROR_ALREADY_ASSIGNED 85
#define ERROR_NOT_CONNECTED 2250

typedef struct {
    int dwScope;
    int dwType;
    int dwDisplayType;
    int dwUsage;
    const char *lpLocalName;
    const char *lpRemoteName;
    const char *lpComment;
    const char *lpProvider;
} NETRESOURCE;

int LogonUser(const char *user, const char *domain, const char *password, int type, int provider,
              intptr_t *token)
{
    struct passwd *account = user ? getpwnam(user) : NULL;
    (void)domain; (void)password; (void)type; (void)provider;
    if (account == NULL) {
        errno = ERROR_LOGON_FAILURE;
        return 0;
    }
    *token = (intptr_t)account->pw_uid;
    return 1;
}

int CloseHandle(intptr_t handle)
{
    (void)handle;
    return 1;
}

int WNetAddConnection2A(const NETRESOURCE *resource, const char *password, const char *user, int flags)
{
    char folder[4096];
    struct stat info;
    size_t i;
    (void)password; (void)user; (void)flags;
    strncpy(folder, resource->lpRemoteName, sizeof folder - 1);
    folder[sizeof folder - 1] = '\0';
    for (i = 0; folder[i] != '\0'; i++)
        if (folder[i] == '\\')
            folder[i] = '/';
    if (stat(folder, &info) != 0 || !S_ISDIR(info.st_mode))
        return ERROR_BAD_NET_NAME;
    if (lstat(resource->lpLocalName, &info) == 0)
        return ERROR_ALREADY_ASSIGNED;
    return symlink(folder, resource->lpLocalName) == 0 ? 0 : ERROR_BAD_NET_NAME;
}

int WNetCancelConnection2A(const char *name, int flags, int force)
{
    struct stat info;
    (void)flags; (void)force;
    if (lstat(name, &info) != 0 || !S_ISLNK(info.st_mode) || unlink(name) != 0)
        return ERROR_NOT_CONNECTED;
    return 0;
}
