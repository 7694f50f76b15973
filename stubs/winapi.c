/* Stand-in for the Windows calls of MySetup (CNetUser: netapi32; CPwd: kernel32), so that it
 * runs under Mono: not Windows' code. Its Windows folder is $WINDIR, else /tmp/windows, and its
 * account table is the text file users.txt there, a line an account: name, password, groups.
 * Built as libNetapi32.so, libnetapi32.so and libKernel32.so (see the README). */
#include <stdint.h>
#include <stdio.h>
#include <stdlib.h>
#include <string.h>
#include <strings.h>
#include <sys/stat.h>

#define ERROR_INVALID_PASSWORD 86
#define ERROR_INVALID_PARAMETER 87
#define ERROR_MEMBER_IN_ALIAS 1378
#define ERROR_NO_SUCH_MEMBER 1387
#define ERROR_NOT_ENOUGH_MEMORY 8
#define NERR_GroupNotFound 2220
#define NERR_UserNotFound 2221
#define NERR_UserExists 2224
#define MAX_USERS 1024
#define FIELD 256

typedef struct {
    uint16_t *name, *password;
    int password_age, priv;
    uint16_t *home_dir, *comment;
    int flags;
    uint16_t *script_path;
} USER_INFO_1;

typedef struct {
    uint16_t *domain_and_name;
} LOCALGROUP_MEMBERS_INFO_3;

typedef struct {
    char name[FIELD], password[FIELD], groups[FIELD];
} user;

static user users[MAX_USERS];
static int user_count;

static const char *windows_dir(void)
{
    const char *dir = getenv("WINDIR");
    if (!dir || !*dir)
        dir = "/tmp/windows";
    mkdir(dir, 0755);
    return dir;
}

static void table_path(char *path, size_t size)
{
    snprintf(path, size, "%s/users.txt", windows_dir());
}

static void load(void)
{
    char path[4096], line[3 * FIELD + 4];
    FILE *f;
    user_count = 0;
    table_path(path, sizeof path);
    if (!(f = fopen(path, "r")))
        return;
    while (user_count < MAX_USERS && fgets(line, sizeof line, f)) {
        user *u = &users[user_count];
        char *password, *groups;
        line[strcspn(line, "\r\n")] = 0;
        if (!(password = strchr(line, '\t')) || !(groups = strchr(password + 1, '\t')))
            continue;
        *password++ = *groups++ = 0;
        snprintf(u->name, FIELD, "%s", line);
        snprintf(u->password, FIELD, "%s", password);
        snprintf(u->groups, FIELD, "%s", groups);
        user_count++;
    }
    fclose(f);
}

static void save(void)
{
    char path[4096];
    FILE *f;
    table_path(path, sizeof path);
    if (!(f = fopen(path, "w")))
        return;
    for (int i = 0; i < user_count; i++)
        fprintf(f, "%s\t%s\t%s\n", users[i].name, users[i].password, users[i].groups);
    fclose(f);
}

/* UTF-16, as Mono marshals LPWStr, to UTF-8; NULL becomes "". */
static void utf8(const uint16_t *s, char *out, size_t size)
{
    size_t n = 0;
    for (; s && *s && n + 4 < size; s++) {
        uint32_t c = *s;
        if (c >= 0xD800 && c < 0xDC00 && s[1] >= 0xDC00 && s[1] < 0xE000)
            c = 0x10000 + ((c - 0xD800) << 10) + (*++s - 0xDC00);
        if (c < 0x80) {
            out[n++] = (char)c;
        } else if (c < 0x800) {
            out[n++] = (char)(0xC0 | c >> 6);
            out[n++] = (char)(0x80 | (c & 0x3F));
        } else if (c < 0x10000) {
            out[n++] = (char)(0xE0 | c >> 12);
            out[n++] = (char)(0x80 | (c >> 6 & 0x3F));
            out[n++] = (char)(0x80 | (c & 0x3F));
        } else {
            out[n++] = (char)(0xF0 | c >> 18);
            out[n++] = (char)(0x80 | (c >> 12 & 0x3F));
            out[n++] = (char)(0x80 | (c >> 6 & 0x3F));
            out[n++] = (char)(0x80 | (c & 0x3F));
        }
    }
    out[n] = 0;
}

static user *find(const char *name)
{
    for (int i = 0; i < user_count; i++)
        if (!strcasecmp(users[i].name, name))
            return &users[i];
    return NULL;
}

static int in_list(const char *list, const char *group)
{
    char copy[FIELD];
    snprintf(copy, sizeof copy, "%s", list);
    for (char *g = strtok(copy, ","); g; g = strtok(NULL, ","))
        if (!strcasecmp(g, group))
            return 1;
    return 0;
}

int NetUserAdd(const uint16_t *server, int level, USER_INFO_1 *info, int *param_error)
{
    char name[FIELD];
    user *u;
    (void)server; (void)level; (void)param_error;
    utf8(info->name, name, sizeof name);
    if (!*name)
        return ERROR_INVALID_PARAMETER;
    load();
    if (find(name))
        return NERR_UserExists;
    if (user_count == MAX_USERS)
        return ERROR_NOT_ENOUGH_MEMORY;
    u = &users[user_count++];
    memset(u, 0, sizeof *u);
    snprintf(u->name, FIELD, "%s", name);
    utf8(info->password, u->password, FIELD);
    save();
    return 0;
}

int NetLocalGroupAddMembers(const uint16_t *server, const uint16_t *group_name, int level,
                            LOCALGROUP_MEMBERS_INFO_3 *members, int count)
{
    char group[FIELD], name[FIELD];
    (void)server; (void)level;
    utf8(group_name, group, sizeof group);
    if (!in_list("Users,Administrators,Guests", group))
        return NERR_GroupNotFound;
    load();
    for (int i = 0; i < count; i++) {
        user *u;
        utf8(members[i].domain_and_name, name, sizeof name);
        if (!(u = find(name)))
            return ERROR_NO_SUCH_MEMBER;
        if (in_list(u->groups, group))
            return ERROR_MEMBER_IN_ALIAS;
    }
    for (int i = 0; i < count; i++) {
        user *u;
        size_t n;
        utf8(members[i].domain_and_name, name, sizeof name);
        u = find(name);
        n = strlen(u->groups);
        snprintf(u->groups + n, FIELD - n, "%s%s", n ? "," : "", group);
    }
    save();
    return 0;
}

int NetUserChangePassword(const uint16_t *domain, const uint16_t *user_name,
                          const uint16_t *old_password, const uint16_t *new_password)
{
    char name[FIELD], old[FIELD];
    user *u;
    (void)domain;
    utf8(user_name, name, sizeof name);
    utf8(old_password, old, sizeof old);
    load();
    if (!(u = find(name)))
        return NERR_UserNotFound;
    if (strcmp(u->password, old))
        return ERROR_INVALID_PASSWORD;
    utf8(new_password, u->password, FIELD);
    save();
    return 0;
}

int NetUserDel(const uint16_t *server, const uint16_t *user_name)
{
    char name[FIELD];
    user *u;
    (void)server;
    utf8(user_name, name, sizeof name);
    load();
    if (!(u = find(name)))
        return NERR_UserNotFound;
    *u = users[--user_count];
    save();
    return 0;
}

/* As on Windows: the length copied, or the size needed (with its NUL) when the buffer is short. */
static int copy_path(const char *path, char *buffer, int size)
{
    int n = (int)strlen(path);
    if (n >= size)
        return n + 1;
    memcpy(buffer, path, n + 1);
    return n;
}

int GetTempPathA(int size, char *buffer)
{
    const char *dir = getenv("TMPDIR");
    char path[4096];
    if (!dir || !*dir)
        dir = "/tmp/";
    snprintf(path, sizeof path, "%s%s", dir, dir[strlen(dir) - 1] == '/' ? "" : "/");
    return copy_path(path, buffer, size);
}

int GetWindowsDirectoryA(char *buffer, int size)
{
    return copy_path(windows_dir(), buffer, size);
}
