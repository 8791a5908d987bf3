/*
 * Stand-in for Windows' wininet.dll, which Linux lacks: the seven URL cache calls that
 * ComCMS's Module1 makes (Class1.vb), working on a cache on disk. Build it to
 * libwininet.so beside ComCMS.exe or on LD_LIBRARY_PATH, where Mono looks for "wininet.dll".
 *
 * The cache is the folder named by WININET_CACHE_DIR (default ~/.wininet-cache). Each file
 * in it is an entry holding its source URL; each subfolder named by a number is a cache
 * group holding its entries. Errors are left in errno, where Mono's SetLastError reads them.
 */
#include <dirent.h>
#include <errno.h>
#include <stdint.h>
#include <stdio.h>
#include <stdlib.h>
#include <string.h>
#include <strings.h>
#include <sys/stat.h>
#include <unistd.h>

#define ERROR_FILE_NOT_FOUND 2
#define ERROR_INVALID_HANDLE 6
#define ERROR_INSUFFICIENT_BUFFER 122
#define ERROR_NO_MORE_ITEMS 259
#define CACHEGROUP_FLAG_FLUSHURL_ONDELETE 2

typedef struct { uint32_t low, high; } FILETIME;

typedef struct {
    uint32_t dwStructSize;
    char *lpszSourceUrlName;
    char *lpszLocalFileName;
    uint32_t CacheEntryType, dwUseCount, dwHitRate, dwSizeLow, dwSizeHigh;
    FILETIME LastModifiedTime, ExpireTime, LastAccessTime, LastSyncTime;
    char *lpHeaderInfo;
    uint32_t dwHeaderInfoSize;
    char *lpszFileExtension;
    uint32_t dwExemptDelta;
} INTERNET_CACHE_ENTRY_INFOA;

/* A search: the paths (entries) or group folders seen when it began, the next one, and
 * the URL prefix that entries must have (NULL: any). */
typedef struct { char **items; size_t count, next; char *pattern; } SEARCH;

static const char *cache_dir(void)
{
    static char path[4096];
    const char *dir = getenv("WININET_CACHE_DIR");
    if (dir && *dir) return dir;
    snprintf(path, sizeof path, "%s/.wininet-cache", getenv("HOME") ? getenv("HOME") : ".");
    return path;
}

static int fail(int error) { errno = error; return 0; }

static int is_group_name(const char *name)
{
    if (!*name) return 0;
    for (; *name; name++) if (*name < '0' || *name > '9') return 0;
    return 1;
}

static void add(SEARCH *s, const char *path)
{
    s->items = realloc(s->items, (s->count + 1) * sizeof *s->items);
    s->items[s->count++] = strdup(path);
}

/* Adds the files (groups == 0) or the group folders (groups == 1) under dir, sorted. */
static void collect(SEARCH *s, const char *dir, int groups, int recurse)
{
    struct dirent **names;
    int n = scandir(dir, &names, NULL, alphasort);
    char path[4096];
    struct stat st;
    for (int i = 0; i < n; i++) {
        snprintf(path, sizeof path, "%s/%s", dir, names[i]->d_name);
        if (names[i]->d_name[0] != '.' && stat(path, &st) == 0) {
            int folder = S_ISDIR(st.st_mode);
            if (folder && is_group_name(names[i]->d_name)) {
                if (groups) add(s, names[i]->d_name);
                else if (recurse) collect(s, path, 0, 0);
            } else if (!folder && !groups) add(s, path);
        }
        free(names[i]);
    }
    if (n >= 0) free(names);
}

static void free_search(SEARCH *s)
{
    int error = errno;
    for (size_t i = 0; i < s->count; i++) free(s->items[i]);
    free(s->items);
    free(s->pattern);
    free(s);
    errno = error;
}

/* Reads the URL an entry file holds, without its line end; NULL if it is gone. */
static char *read_url(const char *path)
{
    FILE *f = fopen(path, "rb");
    if (!f) return NULL;
    char *url = NULL;
    size_t size = 0;
    ssize_t len = getdelim(&url, &size, '\0', f);
    fclose(f);
    if (len < 0) { free(url); return strdup(""); }
    url[strcspn(url, "\r\n")] = '\0';
    return url;
}

/* Fills buffer with the search's next entry that is still there. */
static int next_entry(SEARCH *s, INTERNET_CACHE_ENTRY_INFOA *buffer, uint32_t *size)
{
    for (; s->next < s->count; s->next++) {
        char *url = read_url(s->items[s->next]);
        if (!url || (s->pattern && strncasecmp(url, s->pattern, strlen(s->pattern)) != 0)) {
            free(url);
            continue;
        }
        uint32_t needed = sizeof *buffer + strlen(url) + 1;
        if (!buffer || *size < needed) {
            *size = needed;
            free(url);
            return fail(ERROR_INSUFFICIENT_BUFFER);
        }
        memset(buffer, 0, sizeof *buffer);
        buffer->dwStructSize = sizeof *buffer;
        buffer->lpszSourceUrlName = (char *)(buffer + 1);
        strcpy(buffer->lpszSourceUrlName, url);
        *size = needed;
        free(url);
        s->next++;
        errno = 0;
        return 1;
    }
    return fail(ERROR_NO_MORE_ITEMS);
}

static int next_group(SEARCH *s, int64_t *group_id)
{
    char path[4096];
    struct stat st;
    for (; s->next < s->count; s->next++) {
        snprintf(path, sizeof path, "%s/%s", cache_dir(), s->items[s->next]);
        if (stat(path, &st) == 0) {
            *group_id = strtoll(s->items[s->next++], NULL, 10);
            errno = 0;
            return 1;
        }
    }
    return fail(ERROR_NO_MORE_ITEMS);
}

void *FindFirstUrlCacheGroup(uint32_t flags, uint32_t filter, void *condition,
                             uint32_t condition_size, int64_t *group_id, void *reserved)
{
    SEARCH *s = calloc(1, sizeof *s);
    collect(s, cache_dir(), 1, 0);
    if (next_group(s, group_id)) return s;
    free_search(s);
    return NULL;
}

int FindNextUrlCacheGroup(void *find, int64_t *group_id, void *reserved)
{
    if (!find) return fail(ERROR_INVALID_HANDLE);
    return next_group(find, group_id);
}

int DeleteUrlCacheGroup(int64_t group_id, uint32_t flags, void *reserved)
{
    char path[4096], moved[4096];
    snprintf(path, sizeof path, "%s/%lld", cache_dir(), (long long)group_id);
    SEARCH entries = {0};
    collect(&entries, path, 0, 0);
    for (size_t i = 0; i < entries.count; i++) {
        if (flags & CACHEGROUP_FLAG_FLUSHURL_ONDELETE) {
            unlink(entries.items[i]);
        } else {   /* the entries stay in the cache, outside any group */
            snprintf(moved, sizeof moved, "%s/%s", cache_dir(), strrchr(entries.items[i], '/') + 1);
            rename(entries.items[i], moved);
        }
        free(entries.items[i]);
    }
    free(entries.items);
    if (rmdir(path) != 0) return fail(ERROR_FILE_NOT_FOUND);
    errno = 0;
    return 1;
}

/* With no pattern every entry, in a group or not, is found; with one (such as "cookie:"),
 * only the entries whose URL begins with it. */
void *FindFirstUrlCacheEntryA(const char *pattern, INTERNET_CACHE_ENTRY_INFOA *buffer,
                              uint32_t *size)
{
    SEARCH *s = calloc(1, sizeof *s);
    if (pattern) s->pattern = strdup(pattern);
    collect(s, cache_dir(), 0, 1);
    if (next_entry(s, buffer, size)) return s;
    free_search(s);
    return NULL;
}

int FindNextUrlCacheEntryA(void *find, INTERNET_CACHE_ENTRY_INFOA *buffer, uint32_t *size)
{
    if (!find) return fail(ERROR_INVALID_HANDLE);
    return next_entry(find, buffer, size);
}

int DeleteUrlCacheEntryA(const char *url)
{
    SEARCH entries = {0};
    int deleted = 0;
    collect(&entries, cache_dir(), 0, 1);
    for (size_t i = 0; i < entries.count; i++) {
        char *held = read_url(entries.items[i]);
        if (!deleted && held && url && strcmp(held, url) == 0)
            deleted = unlink(entries.items[i]) == 0;
        free(held);
        free(entries.items[i]);
    }
    free(entries.items);
    if (!deleted) return fail(ERROR_FILE_NOT_FOUND);
    errno = 0;
    return 1;
}

int FindCloseUrlCache(void *find)
{
    if (!find) return fail(ERROR_INVALID_HANDLE);
    free_search(find);
    errno = 0;
    return 1;
}
