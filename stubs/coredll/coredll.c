/*
 * Stand-in for Coredll, the Windows CE system library, built to libCoredll.so: only the registry
 * functions that RegistryAccess.vb calls. The device's registry is kept on disk instead, in the
 * folder named by POCKETPC_REGISTRY (default: $HOME/.pocketpc-registry): a sub-folder for each
 * root (HKEY_CURRENT_USER, HKEY_LOCAL_MACHINE) and key below it, a file for each value with its
 * type in decimal on the first line and its data after it. REG_SZ and REG_BINARY data arrive as
 * the device's UTF-16 text, size bytes with their embedded nulls, and are kept as UTF-8 text, nulls
 * included; the sizes answered are the device's UTF-16 byte counts. Mono hands the other Strings
 * (names, and the buffer a query fills) as NUL-terminated UTF-8. Other types keep their bytes.
 * A new store holds HKEY_CURRENT_USER\ControlPanel\Owner, the key every Pocket PC has.
 */
#include <dirent.h>
#include <iconv.h>
#include <limits.h>
#include <stdio.h>
#include <stdlib.h>
#include <string.h>
#include <sys/stat.h>
#include <unistd.h>

#define ERROR_SUCCESS 0
#define ERROR_FILE_NOT_FOUND 2
#define ERROR_INVALID_HANDLE 6
#define ERROR_NOT_ENOUGH_MEMORY 8
#define ERROR_MORE_DATA 234
#define HKEY_CURRENT_USER ((int)0x80000001)
#define HKEY_LOCAL_MACHINE ((int)0x80000002)
#define REG_SZ 1
#define REG_BINARY 3
#define MAX_OPEN_KEYS 64
#define REG_CREATED_NEW_KEY 1
#define REG_OPENED_EXISTING_KEY 2

static char *open_keys[MAX_OPEN_KEYS]; /* handle n is open_keys[n - 1], the key's folder */

static void make_folders(char *path)
{
    for (char *p = path + 1; *p; p++) {
        if (*p == '/') {
            *p = '\0';
            mkdir(path, 0755);
            *p = '/';
        }
    }
    mkdir(path, 0755);
}

static const char *store(void)
{
    static char folder[PATH_MAX];
    const char *named = getenv("POCKETPC_REGISTRY");
    const char *home = getenv("HOME");
    char path[PATH_MAX];
    struct stat st;

    if (named != NULL && *named != '\0')
        snprintf(folder, sizeof folder, "%s", named);
    else
        snprintf(folder, sizeof folder, "%s/.pocketpc-registry", home != NULL ? home : ".");
    if (stat(folder, &st) != 0) {
        snprintf(path, sizeof path, "%s/HKEY_LOCAL_MACHINE", folder);
        make_folders(path);
        snprintf(path, sizeof path, "%s/HKEY_CURRENT_USER/ControlPanel/Owner", folder);
        make_folders(path);
    }
    return folder;
}

/* The folder of subkey sub (or name, a value) below hkey; 0 when hkey is no handle. */
static int key_path(int hkey, const char *sub, char *path)
{
    size_t n;

    if (hkey == HKEY_CURRENT_USER)
        snprintf(path, PATH_MAX, "%s/HKEY_CURRENT_USER", store());
    else if (hkey == HKEY_LOCAL_MACHINE)
        snprintf(path, PATH_MAX, "%s/HKEY_LOCAL_MACHINE", store());
    else if (hkey >= 1 && hkey <= MAX_OPEN_KEYS && open_keys[hkey - 1] != NULL)
        snprintf(path, PATH_MAX, "%s", open_keys[hkey - 1]);
    else
        return 0;
    if (sub != NULL && *sub != '\0') {
        n = strlen(path);
        snprintf(path + n, PATH_MAX - n, "/%s", sub);
        for (char *p = path + n; *p; p++)
            if (*p == '\\')
                *p = '/';
    }
    return 1;
}

static int is_folder(const char *path)
{
    struct stat st;
    return stat(path, &st) == 0 && S_ISDIR(st.st_mode);
}

/* Bytes in a UTF-8 character, and the UTF-16 units it stands for on the device. */
static int char_bytes(unsigned char c)
{
    return c >= 0xF0 ? 4 : c >= 0xE0 ? 3 : c >= 0xC0 ? 2 : 1;
}

static int char_units(unsigned char c)
{
    return c >= 0xF0 ? 2 : 1;
}

int RegOpenKeyExW(int hkey, const char *sub, int options, int desired, int *result)
{
    char path[PATH_MAX];

    if (!key_path(hkey, sub, path))
        return ERROR_INVALID_HANDLE;
    if (!is_folder(path))
        return ERROR_FILE_NOT_FOUND;
    for (int i = 0; i < MAX_OPEN_KEYS; i++) {
        if (open_keys[i] == NULL) {
            open_keys[i] = strdup(path);
            *result = i + 1;
            return ERROR_SUCCESS;
        }
    }
    return ERROR_NOT_ENOUGH_MEMORY;
}

/* Opens subkey sub, making it (and any key above it) first when it is missing. */
int RegCreateKeyExW(int hkey, const char *sub, int reserved, const char *class_name, int options,
                    int desired, int security, int *result, int *disposition)
{
    char path[PATH_MAX];

    if (!key_path(hkey, sub, path))
        return ERROR_INVALID_HANDLE;
    *disposition = is_folder(path) ? REG_OPENED_EXISTING_KEY : REG_CREATED_NEW_KEY;
    make_folders(path);
    return RegOpenKeyExW(hkey, sub, options, desired, result);
}

int RegCloseKey(int hkey)
{
    if (hkey < 1 || hkey > MAX_OPEN_KEYS || open_keys[hkey - 1] == NULL)
        return ERROR_INVALID_HANDLE;
    free(open_keys[hkey - 1]);
    open_keys[hkey - 1] = NULL;
    return ERROR_SUCCESS;
}

static void remove_tree(const char *path)
{
    char child[PATH_MAX];
    struct dirent *entry;
    DIR *dir = opendir(path);

    if (dir == NULL) {
        unlink(path);
        return;
    }
    while ((entry = readdir(dir)) != NULL) {
        if (strcmp(entry->d_name, ".") == 0 || strcmp(entry->d_name, "..") == 0)
            continue;
        snprintf(child, sizeof child, "%s/%s", path, entry->d_name);
        remove_tree(child);
    }
    closedir(dir);
    rmdir(path);
}

int RegDeleteKeyW(int hkey, const char *sub)
{
    char path[PATH_MAX];

    if (!key_path(hkey, sub, path))
        return ERROR_INVALID_HANDLE;
    if (!is_folder(path))
        return ERROR_FILE_NOT_FOUND;
    remove_tree(path);
    return ERROR_SUCCESS;
}

int RegSetValueExW(int hkey, const char *name, int reserved, int type, const unsigned char *data, int size)
{
    char path[PATH_MAX], text[3 * 65536];
    char *in = (char *)data, *out = text;
    size_t in_left = (size_t)size, out_left = sizeof text;
    iconv_t to_utf8;
    FILE *file;

    if (!key_path(hkey, name, path))
        return ERROR_INVALID_HANDLE;
    file = fopen(path, "wb");
    if (file == NULL)
        return ERROR_FILE_NOT_FOUND;
    fprintf(file, "%d\n", type);
    if (type == REG_SZ || type == REG_BINARY) {
        to_utf8 = iconv_open("UTF-8", "UTF-16LE");
        iconv(to_utf8, &in, &in_left, &out, &out_left);
        iconv_close(to_utf8);
        fwrite(text, 1, (size_t)(out - text), file);
    } else {
        fwrite(data, 1, (size_t)size, file);
    }
    fclose(file);
    return ERROR_SUCCESS;
}

int RegQueryValueExW(int hkey, const char *name, int reserved, int *type, unsigned char *data, int *size)
{
    char path[PATH_MAX];
    unsigned char value[65536];
    size_t length, copied = 0;
    int stored_type, needed = 0;
    FILE *file;

    if (!key_path(hkey, name, path))
        return ERROR_INVALID_HANDLE;
    file = fopen(path, "rb");
    if (file == NULL)
        return ERROR_FILE_NOT_FOUND;
    if (fscanf(file, "%d", &stored_type) != 1 || fgetc(file) != '\n') {
        fclose(file);
        return ERROR_FILE_NOT_FOUND;
    }
    length = fread(value, 1, sizeof value, file);
    fclose(file);

    if (stored_type == REG_SZ || stored_type == REG_BINARY) {
        for (size_t i = 0; i < length; i += char_bytes(value[i]))
            needed += 2 * char_units(value[i]);
    } else {
        needed = (int)length;
    }
    if (type != NULL)
        *type = stored_type;
    if (size == NULL)
        return ERROR_SUCCESS;
    if (data == NULL || *size < needed) {
        *size = needed;
        return data == NULL ? ERROR_SUCCESS : ERROR_MORE_DATA;
    }
    if (stored_type == REG_SZ || stored_type == REG_BINARY) {
        /* the buffer is a String of *size characters: at least *size bytes of UTF-8 */
        while (copied < length && copied + char_bytes(value[copied]) <= (size_t)*size)
            copied += char_bytes(value[copied]);
        memcpy(data, value, copied);
        if (copied < (size_t)*size)
            data[copied] = '\0';
    } else {
        memcpy(data, value, length);
    }
    *size = needed;
    return ERROR_SUCCESS;
}
