/* Stand-in for ZNetAdv.dll, the native library through which Project1 configures CAN gateway
   devices on the network. Neither the library nor its devices can be had here: this exports only
   the seven functions that Form1 calls, with the signatures that Module1 declares, and answers
   from a plain text table of devices in the file that the environment variable ZNETADV_DEVICES
   names (devices.txt beside this file is a sample):

     device IP MAC TYPE VERSION IP-MODE TCP-PORT PASSWORD
     KEY=VALUE          one line for each configuration key of the device above it

   TYPE is decimal. Other lines (blank, or # comments) are passed over and kept when the table is
   written. The caller's buffers hold 21 bytes (IP, version), 31 (MAC) and 101 (values). */
#include <stdio.h>
#include <stdlib.h>
#include <string.h>

#define IP_SIZE 21
#define MAC_SIZE 31
#define VALUE_SIZE 101
#define KEY_SIZE 32
#define MAX_KEYS 32
#define MAX_DEVICES 64
#define LINE_SIZE 256

struct device {
    char ip[IP_SIZE], mac[MAC_SIZE], version[IP_SIZE], password[VALUE_SIZE];
    int type, ipmode, port, nkeys;
    char key[MAX_KEYS][KEY_SIZE], value[MAX_KEYS][VALUE_SIZE];
};

static struct device table[MAX_DEVICES];
static int ntable, next_found;
static struct device loaded;  /* the device that ZN_GetDevInfoUDPbyMACAndIP found */
static struct device staged;  /* only its keys and values are used */

/* Copies src into a buffer of size bytes, zero-terminated and zero-filled to its end. */
static void copy(char *dst, const char *src, size_t size)
{
    strncpy(dst, src, size - 1);
    dst[size - 1] = '\0';
}

static int find_key(const struct device *d, const char *key)
{
    int i;
    for (i = 0; i < d->nkeys; i++)
        if (strcmp(d->key[i], key) == 0)
            return i;
    return -1;
}

/* Sets a key's value, adding the key when it is new. Returns 0 when it does not fit. */
static int set_key(struct device *d, const char *key, const char *value)
{
    int i = find_key(d, key);
    if (strlen(key) >= KEY_SIZE || strlen(value) >= VALUE_SIZE)
        return 0;
    if (i < 0) {
        if (d->nkeys == MAX_KEYS)
            return 0;
        i = d->nkeys++;
        strcpy(d->key[i], key);
    }
    strcpy(d->value[i], value);
    return 1;
}

static int parse_device(const char *line, struct device *d)
{
    memset(d, 0, sizeof *d);
    return sscanf(line, "device %20s %30s %d %20s %d %d %100s", d->ip, d->mac, &d->type,
                  d->version, &d->ipmode, &d->port, d->password) == 7;
}

/* Splits a KEY=VALUE line; returns 0 for any other line or one whose parts do not fit. */
static int parse_key(const char *line, char *key, char *value)
{
    const char *eq = strchr(line, '=');
    size_t klen, vlen;
    if (eq == NULL || line[0] == '#')
        return 0;
    klen = (size_t)(eq - line);
    vlen = strcspn(eq + 1, "\r\n");
    if (klen == 0 || klen >= KEY_SIZE || vlen >= VALUE_SIZE)
        return 0;
    memcpy(key, line, klen);
    key[klen] = '\0';
    memcpy(value, eq + 1, vlen);
    value[vlen] = '\0';
    return 1;
}

/* Reads the table file into table[]; returns 0 when it cannot be read. */
static int read_table(void)
{
    const char *path = getenv("ZNETADV_DEVICES");
    FILE *f = path ? fopen(path, "r") : NULL;
    char line[LINE_SIZE], key[KEY_SIZE], value[VALUE_SIZE];
    struct device d;

    ntable = 0;
    if (f == NULL)
        return 0;
    while (fgets(line, sizeof line, f)) {
        if (parse_device(line, &d)) {
            if (ntable == MAX_DEVICES)
                break;
            table[ntable++] = d;
        } else if (ntable > 0 && parse_key(line, key, value)) {
            set_key(&table[ntable - 1], key, value);
        }
    }
    fclose(f);
    return 1;
}

static struct device *find_device(const char *szmac, const char *szip)
{
    int i;
    for (i = 0; i < ntable; i++)
        if (strcmp(table[i].mac, szmac) == 0 && strcmp(table[i].ip, szip) == 0)
            return &table[i];
    return NULL;
}

static void add_unwritten(FILE *out, const struct device *d, int *written)
{
    int i;
    for (i = 0; i < d->nkeys; i++)
        if (!written[i])
            fprintf(out, "%s=%s\n", d->key[i], d->value[i]);
}

/* Writes d's keys into its entry of the table file, keeping every other line as it is. */
static int write_device(const struct device *d)
{
    const char *path = getenv("ZNETADV_DEVICES");
    char tmp[4096], line[LINE_SIZE], key[KEY_SIZE], value[VALUE_SIZE];
    int written[MAX_KEYS] = { 0 }, inside = 0, i, ok;
    struct device other;
    FILE *in, *out;

    if (path == NULL || snprintf(tmp, sizeof tmp, "%s.new", path) >= (int)sizeof tmp)
        return 0;
    if ((in = fopen(path, "r")) == NULL)
        return 0;
    if ((out = fopen(tmp, "w")) == NULL) {
        fclose(in);
        return 0;
    }
    while (fgets(line, sizeof line, in)) {
        if (parse_device(line, &other)) {
            if (inside)
                add_unwritten(out, d, written);
            inside = strcmp(other.mac, d->mac) == 0 && strcmp(other.ip, d->ip) == 0;
        } else if (inside && parse_key(line, key, value) && (i = find_key(d, key)) >= 0) {
            fprintf(out, "%s=%s\n", key, d->value[i]);
            written[i] = 1;
            continue;
        }
        fputs(line, out);
    }
    if (inside)
        add_unwritten(out, d, written);
    fclose(in);
    ok = fclose(out) == 0;
    return ok && rename(tmp, path) == 0;
}

int ZN_SearchAll(void)
{
    next_found = 0;
    return read_table();
}

int ZN_GetSearchDev(char *szip, char *szver, char *szmac, unsigned char *devtype,
                    unsigned char *ipmode, int *tcpport)
{
    const struct device *d;
    if (next_found >= ntable)
        return 0;
    d = &table[next_found++];
    copy(szip, d->ip, IP_SIZE);
    copy(szver, d->version, IP_SIZE);
    copy(szmac, d->mac, MAC_SIZE);
    *devtype = (unsigned char)d->type;
    *ipmode = (unsigned char)d->ipmode;
    *tcpport = d->port;
    return 1;
}

int ZN_GetDevInfoUDPbyMACAndIP(const char *szmac, const char *szip, unsigned char devtype)
{
    const struct device *d;
    (void)devtype;
    memset(&loaded, 0, sizeof loaded);
    if (!read_table() || (d = find_device(szmac, szip)) == NULL)
        return 0;
    loaded = *d;
    return 1;
}

int ZN_GetDevConfigUDP(const char *szname, char *szval)
{
    int i = find_key(&loaded, szname);
    if (i < 0)
        return 0;
    copy(szval, loaded.value[i], VALUE_SIZE);
    return 1;
}

int ZN_ResetModifyConfigUDP(void)
{
    staged.nkeys = 0;
    return 1;
}

int ZN_SetModifyConfigUDP(const char *szname, const char *szval)
{
    if (szval[0] == '\0')
        return 0;
    return set_key(&staged, szname, szval);
}

int ZN_ModifyDevUDPbyMACAndIP(const char *szmac, const char *szip, const char *szpwd,
                              unsigned char devtype)
{
    struct device *d;
    int i;
    (void)devtype;
    if (!read_table() || (d = find_device(szmac, szip)) == NULL || strcmp(d->password, szpwd) != 0)
        return 0;
    for (i = 0; i < staged.nkeys; i++)
        if (!set_key(d, staged.key[i], staged.value[i]))
            return 0;
    return write_device(d);
}
