/* Stand-in for the one Windows kernel32 call the program makes (Module1.Srath):
   GetVolumeInformationA, built by src/App.vbproj as libkernel32.so beside App.exe, where Mono
   looks for "kernel32". A drive root such as "C:\" is taken as this machine's root "/", and the
   serial returned is that file system's id (statvfs f_fsid). */
#include <string.h>
#include <sys/statvfs.h>

int GetVolumeInformationA(const char *root, char *volname, int volnamesize, unsigned int *serial,
                          int maxcomplen, int fsflags, char *fsname, int fsnamesize)
{
    struct statvfs st;
    const char *path = root;
    if (strlen(root) >= 2 && root[1] == ':')
        path = "/";
    if (statvfs(path, &st) != 0)
        return 0;
    *serial = (unsigned int)st.f_fsid;
    return 1;
}
