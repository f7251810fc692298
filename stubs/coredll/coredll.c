/* Stand-in for the device's coredll.dll: only KernelIoControl, answering the device-ID request
 * (IOCTL_HAL_GET_DEVICEID) that Device_ID.ID makes. The ID comes from the setting
 * LANVEVIK_DEVICE_ID: hex digits, the first 20 being the 8-4-4-4 groups and the rest the preset
 * bytes, as ObtenerIDDispositivo writes them without dashes. Built as libcoredll.so beside
 * LANVEVIK.exe, where Mono finds it for "coredll.dll". */
#include <stdint.h>
#include <stdlib.h>
#include <string.h>

#define SAMPLE_ID "00C0FFEE00010002000300A0B0C0D0E0F1"

static unsigned hexbyte(const char *s)
{
    char pair[3] = { s[0], s[1], 0 };
    return (unsigned) strtoul(pair, NULL, 16);
}

int KernelIoControl(int code, void *in, int inSize, uint8_t *out, int outSize, int *returned)
{
    const char *id = getenv("LANVEVIK_DEVICE_ID");
    size_t len;
    int32_t offset = 20, presetOffset = 30, presetSize;
    uint32_t group1;
    uint16_t groups[3];
    int i;

    (void) code; (void) in; (void) inSize;
    if (id == NULL || *id == 0)
        id = SAMPLE_ID;
    len = strlen(id);
    if (len < 22 || len % 2 != 0)
        return 0;
    presetSize = (int32_t) (len - 20) / 2;
    if (presetOffset + presetSize > outSize)
        return 0;

    /* The groups are read back as little-endian integers and printed as hex numbers. */
    group1 = (uint32_t) strtoul((char[9]) { id[0], id[1], id[2], id[3], id[4], id[5], id[6], id[7], 0 }, NULL, 16);
    for (i = 0; i < 3; i++)
        groups[i] = (uint16_t) strtoul((char[5]) { id[8 + 4 * i], id[9 + 4 * i], id[10 + 4 * i], id[11 + 4 * i], 0 }, NULL, 16);

    memset(out, 0, (size_t) outSize);
    memcpy(out + 4, &offset, 4);
    memcpy(out + 12, &presetOffset, 4);
    memcpy(out + 16, &presetSize, 4);
    memcpy(out + offset, &group1, 4);
    memcpy(out + offset + 4, groups, 6);
    for (i = 0; i < presetSize; i++)
        out[presetOffset + i] = (uint8_t) hexbyte(id + 20 + 2 * i);
    *returned = presetOffset + presetSize;
    return 1;
}
