/*
 * Stand-in for CP210xManufacturing.dll, the Windows library of the CP210x USB serial chip that
 * ModCaldario.GetDevicePort calls. It answers for the Caldario device stand-ins that are attached:
 * each attached device is one file in the folder named by CALDARIO_CP210X_DIR (default
 * /tmp/caldario-cp210x) holding "VID PID SERIAL" (VID and PID in hex), which the device stand-in
 * writes while it runs. With no such file it reports no devices. Devices are numbered in the
 * order of their file names.
 */
#include <dirent.h>
#include <stdint.h>
#include <stdio.h>
#include <stdlib.h>
#include <string.h>

#define CP210x_SUCCESS 0x00
#define CP210x_INVALID_HANDLE 0x01
#define CP210x_INVALID_PARAMETER 0x02
#define CP210x_DEVICE_NOT_FOUND 0xFF
#define MAX_DEVICES 32
#define MAX_SERIAL 64

typedef struct {
    int open;
    unsigned int vid, pid;
    char serial[MAX_SERIAL];
} device_t;

static device_t devices[MAX_DEVICES];

static const char *device_dir(void)
{
    const char *dir = getenv("CALDARIO_CP210X_DIR");
    return (dir && *dir) ? dir : "/tmp/caldario-cp210x";
}

static int by_name(const struct dirent **a, const struct dirent **b)
{
    return strcmp((*a)->d_name, (*b)->d_name);
}

/* Lists the attached devices' files in name order; returns their count. */
static int list_devices(struct dirent ***names)
{
    int n = scandir(device_dir(), names, NULL, by_name);
    int kept = 0;
    for (int i = 0; i < n; i++) {
        if ((*names)[i]->d_name[0] == '.')
            free((*names)[i]);
        else
            (*names)[kept++] = (*names)[i];
    }
    return n < 0 ? 0 : kept;
}

static void free_list(struct dirent **names, int n)
{
    for (int i = 0; i < n; i++)
        free(names[i]);
    free(names);
}

static device_t *handle_device(uint32_t handle)
{
    if (handle < 1 || handle > MAX_DEVICES || !devices[handle - 1].open)
        return NULL;
    return &devices[handle - 1];
}

int16_t CP210x_GetNumDevices(uint32_t *lpdwNumDevices)
{
    struct dirent **names = NULL;
    int n = list_devices(&names);
    if (names)
        free_list(names, n);
    *lpdwNumDevices = (uint32_t)n;
    return CP210x_SUCCESS;
}

int16_t CP210x_Open(int32_t dwDevice, uint32_t *cyHandle)
{
    struct dirent **names = NULL;
    int n = list_devices(&names);
    int16_t ret = CP210x_DEVICE_NOT_FOUND;
    if (dwDevice >= 0 && dwDevice < n && dwDevice < MAX_DEVICES) {
        char path[4096];
        snprintf(path, sizeof path, "%s/%s", device_dir(), names[dwDevice]->d_name);
        FILE *f = fopen(path, "r");
        device_t *d = &devices[dwDevice];
        if (f && fscanf(f, "%x %x %63s", &d->vid, &d->pid, d->serial) == 3) {
            d->open = 1;
            *cyHandle = (uint32_t)dwDevice + 1;
            ret = CP210x_SUCCESS;
        }
        if (f)
            fclose(f);
    }
    if (names)
        free_list(names, n);
    return ret;
}

int16_t CP210x_Close(uint32_t cyHandle)
{
    device_t *d = handle_device(cyHandle);
    if (!d)
        return CP210x_INVALID_HANDLE;
    d->open = 0;
    return CP210x_SUCCESS;
}

int16_t CP210x_GetDeviceVid(uint32_t cyHandle, uint32_t *wVid)
{
    device_t *d = handle_device(cyHandle);
    if (!d)
        return CP210x_INVALID_HANDLE;
    *wVid = d->vid;
    return CP210x_SUCCESS;
}

int16_t CP210x_GetDevicePid(uint32_t cyHandle, uint32_t *wPid)
{
    device_t *d = handle_device(cyHandle);
    if (!d)
        return CP210x_INVALID_HANDLE;
    *wPid = d->pid;
    return CP210x_SUCCESS;
}

/* Writes the serial number as ASCII bytes without a terminator and its length. */
int16_t CP210x_GetDeviceSerialNumber(uint32_t cyHandle, uint8_t *lpSerialNumber, uint32_t *bLength, int32_t bConvertToASCII)
{
    device_t *d = handle_device(cyHandle);
    if (!d)
        return CP210x_INVALID_HANDLE;
    if (!lpSerialNumber || !bLength)
        return CP210x_INVALID_PARAMETER;
    *bLength = (uint32_t)strlen(d->serial);
    memcpy(lpSerialNumber, d->serial, *bLength);
    return CP210x_SUCCESS;
}
