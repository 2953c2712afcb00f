/*
 * winapi.c - stand-in for the Windows API functions (kernel32, shell32, shlwapi) that the
 * program declares (FileSystemNative.vb, HardLinkUtils.vb, ShellFileHelper.vb), so that it
 * can run under Mono on Linux. It does the real file work on this machine. Built here with
 * the machine's C compiler:
 *
 *     gcc -shared -fPIC -O2 -o libwinapi.so winapi.c
 *
 * and mapped by Mono dllmap in <exe>.exe.config (the names are matched exactly unless they
 * carry the "i:" prefix, and "kernel32.dll" must be mapped or Mono's global config sends it
 * to "__Internal"):
 *
 *     <dllmap dll="i:kernel32" target="libwinapi.so"/>
 *     <dllmap dll="i:kernel32.dll" target="libwinapi.so"/>
 *     <dllmap dll="i:shell32.dll" target="libwinapi.so"/>
 *     <dllmap dll="i:shlwapi.dll" target="libwinapi.so"/>
 *
 * How Mono (6.8) marshals the VB declarations, and so the C types used here:
 *  - strings, also those of "Declare Unicode" functions, arrive as UTF-8 char*; the
 *    CharSet.Auto structures hold 8-bit (UTF-8) ByValTStr char arrays; a CharSet.Auto
 *    StringBuilder is a char* buffer.
 *  - SHGetFileInfo takes char** (a ByRef string); note that Mono cannot marshal the current
 *    declaration ("ByRef String" in a Declare Auto, i.e. TBStr) and throws
 *    MarshalDirectiveException before this code is reached. It does work when the argument
 *    is declared <MarshalAs(UnmanagedType.LPStr)> ByRef.
 *
 * Paths: a leading \\?\ is dropped, \\?\UNC\server\share becomes //server/share, and every
 * backslash becomes a slash (so a Linux file name that contains a backslash is not
 * reachable through these functions).
 *
 * Windows error codes returned by SHFileOperation (errno mapped in win_err below):
 *   ENOENT 2, ENOTDIR 3, EACCES/EPERM 5, EROFS 19, EBUSY/ETXTBSY 32, EEXIST 80, EINVAL 87,
 *   ENOSPC/EDQUOT 112, ENOTEMPTY 145, ENAMETOOLONG 206, anything else 0x402 (unknown error);
 *   and the shell's own codes 0x71 (same file), 0x74 (root folder), 0x76 (destination inside
 *   the source folder), 0x7E (folder onto a file), 0x80 (file onto a folder).
 * FormatMessage knows the texts of the plain error codes in that list.
 */
#define _GNU_SOURCE
#define _FILE_OFFSET_BITS 64
#include <dirent.h>
#include <errno.h>
#include <fcntl.h>
#include <fnmatch.h>
#include <ftw.h>
#include <limits.h>
#include <stdint.h>
#include <stdio.h>
#include <stdlib.h>
#include <string.h>
#include <sys/stat.h>
#include <sys/sysmacros.h>
#include <time.h>
#include <unistd.h>

/* ---------- layouts, as Mono marshals the VB structures ---------- */

struct find_data {                     /* FileSystemNative.FindFileData, 320 bytes */
    uint32_t attributes;
    uint32_t creation[2], last_access[2], last_write[2];   /* FILETIME: low, high */
    uint32_t size_high, size_low, reserved0, reserved1;
    char name[260];
    char alt_name[14];
};

struct shell_file_info {               /* FileSystemNative.ShellFileInfo, 352 bytes */
    int32_t icon, icon_index, attributes;
    char display_name[260];
    char type_name[80];
};

struct __attribute__((packed)) file_information {   /* HardLinkUtils.FileInformation, 52 bytes */
    uint32_t attributes;
    uint64_t creation, last_access, last_write;
    uint32_t volume_serial, size_high, size_low, links, index_high, index_low;
};

#if UINTPTR_MAX == 0xffffffffu
#pragma pack(push, 1)                  /* 32-bit processes use ShellOperationPacked */
#endif
struct shell_op {                      /* ShellFileHelper.ShellOperation, 56 bytes on 64-bit */
    void *owner;
    uint32_t operation;
    const char *source;
    const char *destination;
    uint16_t flags;
    int32_t aborted;
    void *name_mappings;
    const char *progress_title;
};
#if UINTPTR_MAX == 0xffffffffu
#pragma pack(pop)
#endif

#define INVALID_FIND 0xFFFFFFFFu
#define ATTR_READONLY 0x1
#define ATTR_DIRECTORY 0x10
#define ATTR_NORMAL 0x80
#define ATTR_REPARSE 0x400

/* ---------- helpers ---------- */

static char *join(const char *a, const char *b)
{
    size_t la = strlen(a), lb = strlen(b);
    char *r = malloc(la + lb + 2);
    if (!r) return NULL;
    memcpy(r, a, la);
    if (la == 0 || a[la - 1] != '/') r[la++] = '/';
    memcpy(r + la, b, lb + 1);
    return r;
}

/* Windows path -> Linux path (malloc'd). */
static char *winpath(const char *in)
{
    if (!in) return NULL;
    const char *s = in;
    char *r = malloc(strlen(in) + 3), *o = r;
    if (!r) return NULL;
    if (strncmp(s, "\\\\?\\UNC\\", 8) == 0) { s += 8; *o++ = '/'; *o++ = '/'; }
    else if (strncmp(s, "\\\\?\\", 4) == 0) s += 4;
    for (; *s; s++) *o++ = (*s == '\\') ? '/' : *s;
    *o = 0;
    return r;
}

/* As winpath: a trailing slash stays, so a file named "path\" is not found, as on Windows. */
static char *shell_path(const char *in)
{
    return winpath(in);
}

static const char *base_name(const char *p)
{
    const char *s = strrchr(p, '/');
    return s ? s + 1 : p;
}

static char *parent_dir(const char *p)
{
    const char *s = strrchr(p, '/');
    if (!s) return strdup(".");
    if (s == p) return strdup("/");
    return strndup(p, (size_t)(s - p));
}

static uint64_t filetime(struct statx_timestamp t)
{
    int64_t secs = t.tv_sec + 11644473600LL;          /* 1601-01-01 -> 1970-01-01 */
    return secs < 0 ? 0 : (uint64_t)secs * 10000000u + t.tv_nsec / 100;
}

static int ts_before(struct statx_timestamp a, struct statx_timestamp b)
{
    return a.tv_sec < b.tv_sec || (a.tv_sec == b.tv_sec && a.tv_nsec < b.tv_nsec);
}

/* Everything the Windows calls report about one file. */
struct info {
    uint32_t attributes;
    uint64_t creation, last_access, last_write, size, ino;
    uint32_t links, volume;
};

static int get_info(int dirfd, const char *name, int follow, struct info *fi)
{
    struct statx st;
    if (statx(dirfd, name, follow ? 0 : AT_SYMLINK_NOFOLLOW,
              STATX_BASIC_STATS | STATX_BTIME, &st) != 0)
        return -1;
    uint32_t a = 0;
    if (S_ISLNK(st.stx_mode)) {
        struct stat t;
        a = ATTR_REPARSE;
        if (fstatat(dirfd, name, &t, 0) == 0 && S_ISDIR(t.st_mode)) a |= ATTR_DIRECTORY;
    } else if (S_ISDIR(st.stx_mode)) {
        a = ATTR_DIRECTORY;
    } else if (faccessat(dirfd, name, W_OK, AT_EACCESS) != 0) {
        a = ATTR_READONLY;
    }
    fi->attributes = a ? a : ATTR_NORMAL;
    fi->size = (a & (ATTR_DIRECTORY | ATTR_REPARSE)) ? 0 : st.stx_size;
    /* Creation time: the birth time where the file system has one, else the earlier of
       the change and modification times. */
    struct statx_timestamp c = ts_before(st.stx_ctime, st.stx_mtime) ? st.stx_ctime : st.stx_mtime;
    if (st.stx_mask & STATX_BTIME) c = st.stx_btime;
    fi->creation = filetime(c);
    fi->last_access = filetime(st.stx_atime);
    fi->last_write = filetime(st.stx_mtime);
    fi->links = st.stx_nlink;
    fi->ino = st.stx_ino;
    fi->volume = (uint32_t)makedev(st.stx_dev_major, st.stx_dev_minor);
    return 0;
}

/* ---------- FindFirstFileW / FindNextFileW / FindClose ---------- */

struct find_state {
    DIR *dir;            /* NULL: a single entry, already returned */
    char *pattern;       /* NULL: every entry */
    int pos;             /* 0 ".", 1 "..", 2 the rest */
};

#define FIND_SLOTS 1024
static struct find_state *find_table[FIND_SLOTS];   /* handle = slot + 1 */

static int fill_find(int dirfd, const char *name, struct find_data *fd)
{
    struct info fi;
    if (get_info(dirfd, name, 0, &fi) != 0) return -1;
    memset(fd, 0, sizeof *fd);
    fd->attributes = fi.attributes;
    fd->creation[0] = (uint32_t)fi.creation;       fd->creation[1] = (uint32_t)(fi.creation >> 32);
    fd->last_access[0] = (uint32_t)fi.last_access; fd->last_access[1] = (uint32_t)(fi.last_access >> 32);
    fd->last_write[0] = (uint32_t)fi.last_write;   fd->last_write[1] = (uint32_t)(fi.last_write >> 32);
    fd->size_high = (uint32_t)(fi.size >> 32);
    fd->size_low = (uint32_t)fi.size;
    snprintf(fd->name, sizeof fd->name, "%s", name);
    return 0;
}

static int find_next(struct find_state *fs, struct find_data *fd)
{
    if (!fs->dir) return 0;
    for (;;) {
        const char *name;
        if (fs->pos < 2) {
            name = fs->pos++ == 0 ? "." : "..";
        } else {
            struct dirent *e = readdir(fs->dir);
            if (!e) return 0;
            name = e->d_name;
            if (strcmp(name, ".") == 0 || strcmp(name, "..") == 0) continue;
        }
        if (fs->pattern && fnmatch(fs->pattern, name, FNM_CASEFOLD) != 0) continue;
        if (fill_find(dirfd(fs->dir), name, fd) == 0) return 1;
    }
}

static void find_free(struct find_state *fs)
{
    if (fs->dir) closedir(fs->dir);
    free(fs->pattern);
    free(fs);
}

uint32_t FindFirstFileW(const char *path, struct find_data *fd)
{
    char *p = winpath(path);
    if (!p) return INVALID_FIND;
    char *slash = strrchr(p, '/');
    char *pat = slash ? slash + 1 : p;
    char *dir = slash ? (slash == p ? strdup("/") : strndup(p, (size_t)(slash - p))) : strdup(".");
    struct find_state *fs = calloc(1, sizeof *fs);
    int found = 0;
    if (fs && dir && *pat) {
        if (!strpbrk(pat, "*?")) {                  /* no wildcard: that one entry */
            found = fill_find(AT_FDCWD, p, fd) == 0;
            if (found) snprintf(fd->name, sizeof fd->name, "%s", pat);
        } else if ((fs->dir = opendir(dir)) != NULL) {
            if (strcmp(pat, "*") != 0 && strcmp(pat, "*.*") != 0) fs->pattern = strdup(pat);
            found = find_next(fs, fd);
        }
    }
    free(p);
    free(dir);
    if (found) {
        for (int i = 0; i < FIND_SLOTS; i++)
            if (__sync_bool_compare_and_swap(&find_table[i], NULL, fs)) return (uint32_t)i + 1;
    }
    if (fs) find_free(fs);
    return INVALID_FIND;
}

static struct find_state *find_lookup(uintptr_t h)
{
    return (h >= 1 && h <= FIND_SLOTS) ? find_table[h - 1] : NULL;
}

uint32_t FindNextFileW(uint32_t handle, struct find_data *fd)
{
    struct find_state *fs = find_lookup(handle);
    return fs ? (uint32_t)find_next(fs, fd) : 0;
}

int FindClose(intptr_t handle)
{
    struct find_state *fs = find_lookup((uintptr_t)handle);
    if (!fs || !__sync_bool_compare_and_swap(&find_table[handle - 1], fs, NULL)) return 0;
    find_free(fs);
    return 1;
}

int lstrlenA(const char *s)
{
    return s ? (int)strlen(s) : 0;
}

/* ---------- SHGetFileInfo / PathIsDirectoryEmpty ---------- */

intptr_t SHGetFileInfo(char **path, int attributes, struct shell_file_info *sfi, int cb, int flags)
{
    (void)cb;
    if (!path || !*path || !sfi) return 0;
    char *p = shell_path(*path);
    struct stat st;
    int isdir;
    if (p && stat(p, &st) == 0) isdir = S_ISDIR(st.st_mode);
    else if (flags & 0x10) isdir = (attributes & ATTR_DIRECTORY) != 0;  /* SHGFI_USEFILEATTRIBUTES */
    else { free(p); return 0; }
    const char *base = base_name(p);
    if (flags & 0x200) snprintf(sfi->display_name, sizeof sfi->display_name, "%s", base);
    if (flags & 0x400) {                                            /* SHGFI_TYPENAME */
        const char *ext = strrchr(base, '.');
        if (isdir) {
            snprintf(sfi->type_name, sizeof sfi->type_name, "File folder");
        } else if (ext && ext[1]) {
            /* Windows' form for an unregistered extension: "XYZ File" */
            snprintf(sfi->type_name, sizeof sfi->type_name, "%.*s File",
                     (int)sizeof sfi->type_name - 6, ext + 1);
            for (char *c = sfi->type_name; *c && *c != ' '; c++)
                if (*c >= 'a' && *c <= 'z') *c -= 32;
        } else {
            snprintf(sfi->type_name, sizeof sfi->type_name, "File");
        }
    }
    free(p);
    return 1;
}

/* A path that is not a folder (a wildcard pattern, say) gives 0, as on Windows. */
int PathIsDirectoryEmpty(const char *path)
{
    char *p = winpath(path);
    if (!p) return 0;
    DIR *d = opendir(p);
    free(p);
    if (!d) return 0;
    int empty = 1;
    struct dirent *e;
    while (empty && (e = readdir(d)) != NULL)
        if (strcmp(e->d_name, ".") != 0 && strcmp(e->d_name, "..") != 0) empty = 0;
    closedir(d);
    return empty;
}

/* ---------- CreateFile / GetFileInformationByHandle / CreateHardLink ----------
 * Mono wraps the handle in a SafeFileHandle and later "closes" it through its own handle
 * table, never through this library. So no descriptor is kept open: CreateFile only records
 * the file's information in a small ring of slots and returns a number that can never be a
 * file descriptor (Linux keeps descriptors below 2^30), so Mono's close finds nothing of its
 * own to close and just fails quietly. */

#define HANDLE_BASE 0x60000000u
#define HANDLE_MASK 0x1FFFFFFFu
#define HANDLE_SLOTS 64
static struct { uint32_t stamp; int used; struct info fi; } handle_table[HANDLE_SLOTS];
static uint32_t handle_counter;

intptr_t CreateFile(const char *name, uint32_t desired_access, uint32_t share, void *security,
                    uint32_t creation, uint32_t flags, void *template_file)
{
    (void)share; (void)security; (void)template_file;
    struct info fi;
    char *p = winpath(name);
    int ok = p && creation == 3 /* OPEN_EXISTING, the only mode supported */
             && get_info(AT_FDCWD, p, 1, &fi) == 0
             && (!(fi.attributes & ATTR_DIRECTORY) || (flags & 0x02000000)) /* BACKUP_SEMANTICS */
             && (!(desired_access & 0x80000000u) || faccessat(AT_FDCWD, p, R_OK, AT_EACCESS) == 0)
             && (!(desired_access & 0x40000000u) || faccessat(AT_FDCWD, p, W_OK, AT_EACCESS) == 0);
    free(p);
    if (!ok) return -1;                                 /* INVALID_HANDLE_VALUE */
    uint32_t n = __sync_fetch_and_add(&handle_counter, 1) & HANDLE_MASK;
    int slot = (int)(n % HANDLE_SLOTS);
    handle_table[slot].fi = fi;
    handle_table[slot].stamp = n;
    __sync_synchronize();
    handle_table[slot].used = 1;
    return (intptr_t)(HANDLE_BASE + n);
}

int GetFileInformationByHandle(intptr_t handle, struct file_information *out)
{
    if (!out || handle < (intptr_t)HANDLE_BASE || handle > (intptr_t)(HANDLE_BASE + HANDLE_MASK))
        return 0;
    uint32_t n = (uint32_t)(handle - HANDLE_BASE);
    int slot = (int)(n % HANDLE_SLOTS);
    if (!handle_table[slot].used || handle_table[slot].stamp != n) return 0;
    struct info fi = handle_table[slot].fi;
    out->attributes = fi.attributes;
    out->creation = fi.creation;
    out->last_access = fi.last_access;
    out->last_write = fi.last_write;
    out->volume_serial = fi.volume;
    out->size_high = (uint32_t)(fi.size >> 32);
    out->size_low = (uint32_t)fi.size;
    out->links = fi.links;
    out->index_high = (uint32_t)(fi.ino >> 32);
    out->index_low = (uint32_t)fi.ino;
    return 1;
}

int CreateHardLink(const char *new_name, const char *existing, void *security)
{
    (void)security;
    char *a = winpath(new_name), *b = winpath(existing);
    int ok = a && b && link(b, a) == 0;
    free(a);
    free(b);
    return ok;
}

/* ---------- FormatMessage ---------- */

static const struct { int code; const char *text; } messages[] = {
    {2, "The system cannot find the file specified."},
    {3, "The system cannot find the path specified."},
    {5, "Access is denied."},
    {19, "The media is write protected."},
    {32, "The process cannot access the file because it is being used by another process."},
    {80, "The file exists."},
    {87, "The parameter is incorrect."},
    {112, "There is not enough space on the disk."},
    {145, "The directory is not empty."},
    {206, "The filename or extension is too long."},
};

/* FORMAT_MESSAGE_FROM_SYSTEM into the caller's buffer; like Windows the text ends in CR LF.
   Returns the number of chars written (without the NUL), 0 for an unknown code. */
int FormatMessage(int flags, void *source, int message_id, int language, char *buffer,
                  int size, void *arguments)
{
    (void)source; (void)language; (void)arguments;
    if (!(flags & 0x1000) || (flags & 0x100) || !buffer) return 0;
    for (size_t i = 0; i < sizeof messages / sizeof messages[0]; i++) {
        if (messages[i].code != message_id) continue;
        int n = (int)strlen(messages[i].text) + 2;
        if (n + 1 > size) return 0;
        snprintf(buffer, (size_t)size, "%s\r\n", messages[i].text);
        return n;
    }
    return 0;
}

/* ---------- SHFileOperation ---------- */

static int win_err(int e)
{
    switch (e) {
    case 0: return 0;
    case ENOENT: return 2;
    case ENOTDIR: return 3;
    case EACCES: case EPERM: return 5;
    case EROFS: return 19;
    case EBUSY: case ETXTBSY: return 32;
    case EEXIST: return 80;
    case EINVAL: return 87;
    case ENOSPC: case EDQUOT: return 112;
    case ENOTEMPTY: return 145;
    case ENAMETOOLONG: return 206;
    default: return 0x402;
    }
}

static int rm_entry(const char *p, const struct stat *sb, int type, struct FTW *ftw)
{
    (void)sb; (void)type; (void)ftw;
    return remove(p) == 0 ? 0 : (errno ? errno : EIO);
}

/* Removes a file, a symlink or a whole folder tree; returns 0 or an errno. */
static int remove_tree(const char *p)
{
    int r = nftw(p, rm_entry, 16, FTW_DEPTH | FTW_PHYS);
    return r == -1 ? errno : r;
}

static int mkdirs(const char *dir)
{
    char *p = strdup(dir);
    if (!p) return ENOMEM;
    int e = 0;
    for (char *s = p + 1; !e; s++) {
        if (*s != '/' && *s) continue;
        char c = *s;
        *s = 0;
        if (mkdir(p, 0777) != 0 && errno != EEXIST) e = errno;
        *s = c;
        if (!c) break;
    }
    free(p);
    return e;
}

/* Copies a regular file through a temporary file beside the target, keeping mode and times. */
static int copy_file(const char *src, const struct stat *st, const char *dst)
{
    char *dir = parent_dir(dst), *tmp = dir ? join(dir, ".~winapi-copy-XXXXXX") : NULL;
    int e = 0, in = -1, out = -1;
    if (!tmp) e = ENOMEM;
    if (!e && (in = open(src, O_RDONLY | O_CLOEXEC)) < 0) e = errno;
    if (!e && (out = mkostemp(tmp, O_CLOEXEC)) < 0) e = errno;
    char buf[65536];
    while (!e) {
        ssize_t n = read(in, buf, sizeof buf);
        if (n < 0 && errno == EINTR) continue;
        if (n < 0) { e = errno; break; }
        if (n == 0) break;
        for (ssize_t off = 0; off < n && !e;) {
            ssize_t w = write(out, buf + off, (size_t)(n - off));
            if (w < 0 && errno != EINTR) e = errno;
            if (w > 0) off += w;
        }
    }
    if (out >= 0) {
        struct timespec times[2] = {st->st_atim, st->st_mtim};
        if (!e) fchmod(out, st->st_mode & 07777);
        if (!e && futimens(out, times) != 0) e = errno;
        if (close(out) != 0 && !e) e = errno;
        if (!e && rename(tmp, dst) != 0) e = errno;
        if (e) unlink(tmp);
    }
    if (in >= 0) close(in);
    free(tmp);
    free(dir);
    return e;
}

/* Copies a file, a symlink or a folder tree (merging into an existing folder). */
static int copy_any(const char *src, const char *dst)
{
    struct stat st;
    if (lstat(src, &st) != 0) return errno;
    if (S_ISREG(st.st_mode)) return copy_file(src, &st, dst);
    if (S_ISLNK(st.st_mode)) {
        char target[PATH_MAX];
        ssize_t n = readlink(src, target, sizeof target - 1);
        if (n < 0) return errno;
        target[n] = 0;
        if (unlink(dst) != 0 && errno != ENOENT) return errno;
        return symlink(target, dst) == 0 ? 0 : errno;
    }
    if (!S_ISDIR(st.st_mode)) return ENOTSUP;          /* devices, fifos, sockets */
    int created = mkdir(dst, 0700) == 0;
    struct stat ds;
    if (!created && errno != EEXIST) return errno;
    if (!created && (stat(dst, &ds) != 0 || !S_ISDIR(ds.st_mode))) return ENOTDIR;
    DIR *d = opendir(src);
    if (!d) return errno;
    int e = 0;
    struct dirent *ent;
    while (!e && (ent = readdir(d)) != NULL) {
        if (strcmp(ent->d_name, ".") == 0 || strcmp(ent->d_name, "..") == 0) continue;
        char *s = join(src, ent->d_name), *t = join(dst, ent->d_name);
        e = (s && t) ? copy_any(s, t) : ENOMEM;
        free(s);
        free(t);
    }
    closedir(d);
    if (created) chmod(dst, st.st_mode & 07777);
    struct timespec times[2] = {st.st_atim, st.st_mtim};
    utimensat(AT_FDCWD, dst, times, 0);
    return e;
}

/* "name (2).ext", "name (3).ext", ... : the first name not taken. */
static char *unique_name(const char *path, int isdir)
{
    char *dir = parent_dir(path);
    const char *base = base_name(path);
    const char *ext = isdir ? NULL : strrchr(base, '.');
    if (ext == base) ext = NULL;
    int stem = ext ? (int)(ext - base) : (int)strlen(base);
    for (int n = 2; dir && n < 100000; n++) {
        char name[NAME_MAX + 32];
        snprintf(name, sizeof name, "%.*s (%d)%s", stem, base, n, ext ? ext : "");
        char *cand = join(dir, name);
        struct stat st;
        if (!cand || (lstat(cand, &st) != 0 && errno == ENOENT)) { free(dir); return cand; }
        free(cand);
    }
    free(dir);
    return NULL;
}

/* Is the target (whose parent exists) the source folder or inside it? */
static int inside(const char *target, const char *src)
{
    char *pd = parent_dir(target), *rp = pd ? realpath(pd, NULL) : NULL, *rs = realpath(src, NULL);
    char *rt = rp ? join(rp, base_name(target)) : NULL;
    size_t n = rs ? strlen(rs) : 0;
    int r = rt && rs && strncmp(rt, rs, n) == 0 && (rt[n] == '/' || rt[n] == 0 || n == 1);
    free(pd); free(rp); free(rs); free(rt);
    return r;
}

static int move_copy(const char *src, const struct stat *ss, const char *to, int move, int rename_on_collision)
{
    char *dst = shell_path(to), *target = NULL;
    struct stat ds, ts;
    int rc = 0, isdir = S_ISDIR(ss->st_mode);
    if (!dst || !*dst) { free(dst); return 3; }
    if (stat(dst, &ds) == 0 && S_ISDIR(ds.st_mode)) {
        target = join(dst, base_name(src));          /* into the folder, under its own name */
    } else {
        char *pd = parent_dir(dst);                  /* the full new path */
        rc = pd ? win_err(mkdirs(pd)) : 0x402;
        free(pd);
        target = strdup(dst);
    }
    free(dst);
    if (!rc && !target) rc = 0x402;
    int exists = !rc && lstat(target, &ts) == 0;
    int same = exists && ts.st_dev == ss->st_dev && ts.st_ino == ss->st_ino;
    if (same && (isdir || strcmp(target, src) == 0) && (move || !rename_on_collision)) {
        rc = 0x71;                                   /* source and target are the same */
    } else if (exists && rename_on_collision) {
        char *u = unique_name(target, isdir);
        free(target);
        target = u;
        if (!target) rc = 0x402;
    } else if (exists && isdir != (S_ISDIR(ts.st_mode) != 0)) {
        rc = isdir ? 0x7E : 0x80;                    /* folder onto file / file onto folder */
    } else if (same && move) {                       /* another hard link of the same file */
        rc = unlink(src) == 0 ? 0 : win_err(errno);
        free(target);
        return rc;
    }
    if (!rc && isdir && inside(target, src)) rc = 0x76;
    if (rc) { free(target); return rc; }
    if (move) {
        if (rename(src, target) == 0) { free(target); return 0; }
        int e = errno;
        if (e != EXDEV && !(isdir && (e == ENOTEMPTY || e == EEXIST))) { free(target); return win_err(e); }
    }
    int e = copy_any(src, target);                    /* copy, or move across devices */
    if (!e && move) e = remove_tree(src);
    free(target);
    return win_err(e);
}

static void url_escape(FILE *f, const char *s)
{
    for (; *s; s++) {
        unsigned char c = (unsigned char)*s;
        if ((c >= 'A' && c <= 'Z') || (c >= 'a' && c <= 'z') || (c >= '0' && c <= '9') ||
            strchr("/-._~", c))
            fputc(c, f);
        else
            fprintf(f, "%%%02X", c);
    }
}

/* Moves to the freedesktop.org trash: $XDG_DATA_HOME/Trash (default ~/.local/share/Trash),
   with files/NAME and info/NAME.trashinfo. */
static int to_trash(const char *src)
{
    const char *xdg = getenv("XDG_DATA_HOME"), *home = getenv("HOME");
    char *data = (xdg && *xdg == '/') ? strdup(xdg) : (home ? join(home, ".local/share") : NULL);
    char *trash = data ? join(data, "Trash") : NULL;
    char *files = trash ? join(trash, "files") : NULL, *infos = trash ? join(trash, "info") : NULL;
    char *pd = parent_dir(src), *rp = pd ? realpath(pd, NULL) : NULL;
    char *abs = rp ? join(rp, base_name(src)) : NULL;
    int e = (files && infos && abs) ? 0 : (rp || !pd ? ENOMEM : errno);
    if (!e) e = mkdirs(files);
    if (!e) e = mkdirs(infos);
    char *fpath = NULL, *ipath = NULL;
    int done = 0;
    for (int n = 1; !e && !done && n < 100000; n++) {
        char name[NAME_MAX + 32], iname[NAME_MAX + 48];
        if (n == 1) snprintf(name, sizeof name, "%s", base_name(src));
        else snprintf(name, sizeof name, "%s.%d", base_name(src), n);
        snprintf(iname, sizeof iname, "%s.trashinfo", name);
        fpath = join(files, name);
        ipath = join(infos, iname);
        struct stat st;
        int fd = -1;
        if (!fpath || !ipath) e = ENOMEM;
        else if (lstat(fpath, &st) != 0) {         /* name free in files/: reserve it in info/ */
            fd = open(ipath, O_WRONLY | O_CREAT | O_EXCL | O_CLOEXEC, 0600);
            if (fd < 0 && errno != EEXIST) e = errno;
        }
        FILE *f = fd >= 0 ? fdopen(fd, "w") : NULL;
        if (fd >= 0 && !f) { e = errno; close(fd); unlink(ipath); }
        if (f) {
            char date[32];
            time_t now = time(NULL);
            struct tm tm;
            strftime(date, sizeof date, "%Y-%m-%dT%H:%M:%S", localtime_r(&now, &tm));
            fputs("[Trash Info]\nPath=", f);
            url_escape(f, abs);
            fprintf(f, "\nDeletionDate=%s\n", date);
            e = fclose(f) == 0 ? 0 : errno;
            if (!e && rename(src, fpath) != 0) {
                e = errno;
                if (e == EXDEV) {                    /* other device: copy, then delete */
                    e = copy_any(src, fpath);
                    if (!e) e = remove_tree(src);
                    else remove_tree(fpath);
                }
            }
            if (e) unlink(ipath);
            done = 1;
        }
        free(fpath); free(ipath);
        fpath = ipath = NULL;
    }
    free(data); free(trash); free(files); free(infos);
    free(pd); free(rp); free(abs);
    return e ? e : (done ? 0 : EEXIST);
}

int SHFileOperation(struct shell_op *op)
{
    if (!op) return 87;
    op->aborted = 0;
    char *src = shell_path(op->source);
    struct stat ss;
    int rc;
    if (!src || !*src) rc = 2;
    else if (strcmp(src, "/") == 0 && op->operation != 2) rc = 0x74;   /* root folder */
    else if (lstat(src, &ss) != 0) rc = win_err(errno);
    else if (op->operation == 3)                                       /* FO_DELETE */
        rc = win_err((op->flags & 0x40) ? to_trash(src) : remove_tree(src));  /* FOF_ALLOWUNDO */
    else if (op->operation == 1 || op->operation == 2)                 /* FO_MOVE, FO_COPY */
        rc = move_copy(src, &ss, op->destination, op->operation == 1, (op->flags & 0x8) != 0);
    else rc = 87;
    free(src);
    return rc;
}
