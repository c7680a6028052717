/*
 * Stand-in for Windows' SetupAPI and configuration manager (setupapi.dll, cfgmgr32.dll, and the
 * two advapi32.dll calls that read and close a class key), for machines without Windows. It exports
 * the eleven functions that DeviceManager's Apis module declares, with the same signatures, and
 * serves them from a device tree in the text file named by SETUPAPI_DEVICES, one line a class or a
 * device:
 *   class {guid} description|default value of the class key   (no '|' part: no class key)
 *   device {guid} instance present|absent friendly name|device description
 * Removing a device rewrites the file without it. Mono passes strings as 8-bit text.
 */
#include <errno.h>
#include <stdint.h>
#include <stdio.h>
#include <stdlib.h>
#include <string.h>

#define MAX_ITEMS 512
#define MAX_TEXT 256
#define INVALID_HANDLE_VALUE ((void *)(intptr_t)-1)
#define DIGCF_PRESENT 2
#define DIF_REMOVE 5
#define SPDRP_DEVICEDESC 0
#define SPDRP_FRIENDLYNAME 0xC
#define REG_SZ 1
#define CR_SUCCESS 0
#define CR_NO_SUCH_DEVINST 0xD
#define CR_NO_SUCH_VALUE 37
#define ERROR_INVALID_HANDLE 6
#define ERROR_MORE_DATA 234

typedef struct { uint32_t data1; uint16_t data2, data3; uint8_t data4[8]; } GUID;
typedef struct { int32_t cbSize; GUID classGuid; uint32_t devInst; void *reserved; } SP_DEVINFO_DATA;

typedef struct { GUID guid; int hasKey; char description[MAX_TEXT], keyValue[MAX_TEXT]; } DeviceClass;
typedef struct {
    GUID guid; uint32_t instance; int present, line;
    char friendlyName[MAX_TEXT], description[MAX_TEXT];
} Device;
typedef struct { int count; Device devices[MAX_ITEMS]; } Tree;   /* also a device info set */

static DeviceClass classes[MAX_ITEMS];
static int classCount;

static int parseGuid(const char *text, GUID *guid)
{
    unsigned b[8];
    if (sscanf(text, "{%8x-%4hx-%4hx-%2x%2x-%2x%2x%2x%2x%2x%2x}", &guid->data1, &guid->data2, &guid->data3,
               &b[0], &b[1], &b[2], &b[3], &b[4], &b[5], &b[6], &b[7]) != 11)
        return 0;
    for (int i = 0; i < 8; i++) guid->data4[i] = (uint8_t)b[i];
    return 1;
}

/* Copies text up to the first '|' (or the end) into out; returns what follows the '|', or NULL. */
static const char *takeField(const char *text, char *out)
{
    size_t n = strcspn(text, "|");
    if (n >= MAX_TEXT) n = MAX_TEXT - 1;
    memcpy(out, text, n);
    out[n] = 0;
    const char *bar = strchr(text, '|');
    return bar ? bar + 1 : NULL;
}

/* Reads the whole tree file into classes and into tree's devices; 0 when it can't be read. */
static int loadTree(Tree *tree)
{
    const char *path = getenv("SETUPAPI_DEVICES");
    FILE *file = path ? fopen(path, "r") : NULL;
    classCount = tree->count = 0;
    if (!file) return 0;
    char line[1024], guidText[64], state[16];
    for (int lineNo = 0; fgets(line, sizeof line, file); lineNo++) {
        line[strcspn(line, "\r\n")] = 0;
        int rest = 0;
        unsigned instance;
        if (sscanf(line, "class %63s %n", guidText, &rest) == 1 && classCount < MAX_ITEMS) {
            DeviceClass *c = &classes[classCount];
            if (!parseGuid(guidText, &c->guid)) continue;
            const char *keyValue = takeField(line + rest, c->description);
            c->hasKey = keyValue != NULL;
            takeField(keyValue ? keyValue : "", c->keyValue);
            classCount++;
        } else if (sscanf(line, "device %63s %u %15s %n", guidText, &instance, state, &rest) == 3 && tree->count < MAX_ITEMS) {
            Device *d = &tree->devices[tree->count];
            if (!parseGuid(guidText, &d->guid)) continue;
            d->instance = instance;
            d->present = strcmp(state, "present") == 0;
            d->line = lineNo;
            const char *description = takeField(line + rest, d->friendlyName);
            takeField(description ? description : "", d->description);
            tree->count++;
        }
    }
    fclose(file);
    return 1;
}

static Tree scratch;   /* the tree as the file holds it now, for the calls that need no snapshot */

static DeviceClass *findClass(const GUID *guid)
{
    loadTree(&scratch);
    for (int i = 0; i < classCount; i++)
        if (memcmp(&classes[i].guid, guid, sizeof *guid) == 0) return &classes[i];
    return NULL;
}

static Device *findDevice(Tree *tree, const GUID *guid, uint32_t instance)
{
    for (int i = 0; i < tree->count; i++)
        if (tree->devices[i].instance == instance && (!guid || memcmp(&tree->devices[i].guid, guid, sizeof *guid) == 0))
            return &tree->devices[i];
    return NULL;
}

/* Copies text into a buffer of size bytes; *required gets the size it takes, with its NUL. */
static int copyText(const char *text, char *buffer, uint32_t size, uint32_t *required)
{
    uint32_t need = (uint32_t)strlen(text) + 1;
    if (required) *required = need;
    if (!buffer || size < need) return 0;
    memcpy(buffer, text, need);
    return 1;
}

uint32_t CM_Enumerate_Classes(uint32_t index, GUID *classGuid, uint32_t flags)
{
    (void)flags;
    loadTree(&scratch);
    if (index >= (uint32_t)classCount) return CR_NO_SUCH_VALUE;
    *classGuid = classes[index].guid;
    return CR_SUCCESS;
}

int SetupDiGetClassDescription(const GUID *classGuid, char *description, uint32_t size, uint32_t *required)
{
    DeviceClass *c = findClass(classGuid);
    if (!c) { errno = ENOENT; return 0; }
    return copyText(c->description, description, size, required);
}

/* A class key's handle is its place in the file plus one, so it stays a small positive number. */
void *SetupDiOpenClassRegKeyExA(const GUID *classGuid, uint32_t samDesired, uint32_t flags, void *machine, void *reserved)
{
    (void)samDesired; (void)flags; (void)machine; (void)reserved;
    DeviceClass *c = findClass(classGuid);
    return c && c->hasKey ? (void *)(intptr_t)(c - classes + 1) : INVALID_HANDLE_VALUE;
}

int RegQueryValueA(void *key, const char *subKey, char *value, uint32_t *size)
{
    intptr_t index = (intptr_t)key - 1;
    loadTree(&scratch);
    if (index < 0 || index >= classCount || !classes[index].hasKey || (subKey && *subKey)) return ERROR_INVALID_HANDLE;
    return copyText(classes[index].keyValue, value, *size, size) ? 0 : ERROR_MORE_DATA;
}

/* A class key's handle holds nothing to release. */
int RegCloseKey(void *key)
{
    (void)key;
    return 0;
}

void *SetupDiGetClassDevs(const GUID *classGuid, const char *enumerator, void *parent, uint32_t flags)
{
    (void)classGuid; (void)enumerator; (void)parent;
    Tree *set = malloc(sizeof *set);
    if (!set || !loadTree(set)) { free(set); errno = ENOENT; return INVALID_HANDLE_VALUE; }
    int kept = 0;
    for (int i = 0; i < set->count; i++)
        if (!(flags & DIGCF_PRESENT) || set->devices[i].present) set->devices[kept++] = set->devices[i];
    set->count = kept;
    return set;
}

int SetupDiEnumDeviceInfo(Tree *set, uint32_t index, SP_DEVINFO_DATA *data)
{
    if (index >= (uint32_t)set->count) { errno = ENOENT; return 0; }
    data->classGuid = set->devices[index].guid;
    data->devInst = set->devices[index].instance;
    return 1;
}

int SetupDiGetDeviceRegistryProperty(Tree *set, SP_DEVINFO_DATA *data, uint32_t property, uint32_t *regType,
                                     char *buffer, uint32_t size, uint32_t *required)
{
    Device *d = findDevice(set, &data->classGuid, data->devInst);
    const char *text = !d ? "" : property == SPDRP_FRIENDLYNAME ? d->friendlyName
                                : property == SPDRP_DEVICEDESC ? d->description : "";
    if (!*text) { errno = ENOENT; return 0; }
    if (regType) *regType = REG_SZ;
    return copyText(text, buffer, size, required);
}

uint32_t CM_Get_DevNode_Status(uint32_t *status, uint32_t *problem, uint32_t devInst, uint32_t flags)
{
    (void)flags;
    loadTree(&scratch);
    Device *d = findDevice(&scratch, NULL, devInst);
    if (!d || !d->present) return CR_NO_SUCH_DEVINST;
    *status = *problem = 0;
    return CR_SUCCESS;
}

/* With DIF_REMOVE, takes the device out of the tree file; fails for a device the file no longer has. */
int SetupDiCallClassInstaller(uint32_t installFunction, Tree *set, SP_DEVINFO_DATA *data)
{
    (void)set;
    if (installFunction != DIF_REMOVE) { errno = EINVAL; return 0; }
    Device *d = loadTree(&scratch) ? findDevice(&scratch, &data->classGuid, data->devInst) : NULL;
    if (!d) { errno = ENODEV; return 0; }
    const char *path = getenv("SETUPAPI_DEVICES");
    char tempPath[4096], line[1024];
    snprintf(tempPath, sizeof tempPath, "%s.new", path);
    FILE *in = fopen(path, "r"), *out = fopen(tempPath, "w");
    if (!in || !out) { if (in) fclose(in); if (out) fclose(out); errno = EIO; return 0; }
    for (int lineNo = 0; fgets(line, sizeof line, in); lineNo++)
        if (lineNo != d->line) fputs(line, out);
    fclose(in);
    if (fclose(out) != 0 || rename(tempPath, path) != 0) { errno = EIO; return 0; }
    return 1;
}

int SetupDiDestroyDeviceInfoList(Tree *set)
{
    free(set);
    return 1;
}
