/* A plain stand-in for the MICR check scanner's mtxmlmcr.dll so that the program's code can run:
   it "scans" the check that a run describes in the folder named by the environment variable
   MTXMLMCR_CHECK_DIR. That folder holds micr.txt, one DocInfo field a line (MICRRaw=...,
   MICRTransit=..., MICRAcct=..., MICRSerNum=...), and the check's images front.tif and back.tif
   (either may be missing). Without micr.txt the scanner answers as one with an empty hopper.
   Option and document strings are lines "Section.Key=Value", indexed keys "Section.Key.N=Value".
   Built by JallaTor/JallaTor.csproj, mapped in its App.config. */
#include <stdio.h>
#include <stdlib.h>
#include <string.h>

#define MICR_ST_OK 0
#define MICR_ST_DEVICE_NOT_FOUND 6
#define MICR_ST_HOPPER_EMPTY 10
#define MICR_ST_IMAGE_NOT_FOUND 14
#define MICR_ST_KEY_NOT_FOUND 17
#define BUFFER 4096 /* the program's buffers hold 4 x 1024 characters */

static void append(char *buf, const char *text)
{
    strncat(buf, text, BUFFER - 1 - strlen(buf));
}

static void setLine(char *buf, const char *section, const char *key, const char *value)
{
    append(buf, section);
    append(buf, ".");
    append(buf, key);
    append(buf, "=");
    append(buf, value);
    append(buf, "\n");
}

static int getLine(const char *doc, const char *section, const char *key, char *response, int *length)
{
    char name[256];
    const char *p = doc;
    size_t n;
    snprintf(name, sizeof name, "%s.%s=", section, key);
    n = strlen(name);
    response[0] = 0;
    while (p && *p)
    {
        if (strncmp(p, name, n) == 0)
        {
            const char *end = strchr(p + n, '\n');
            size_t len = end ? (size_t)(end - p - n) : strlen(p + n);
            if (len > BUFFER - 1) len = BUFFER - 1;
            memcpy(response, p + n, len);
            response[len] = 0;
            *length = (int)len;
            return MICR_ST_OK;
        }
        p = strchr(p, '\n');
        if (p) p++;
    }
    *length = 0;
    return MICR_ST_KEY_NOT_FOUND;
}

static void indexedKey(char *name, size_t size, const char *key, int index)
{
    snprintf(name, size, "%s.%d", key, index);
}

int MTMICRSetValue(char *options, const char *section, const char *key, const char *value, int *actualLength)
{
    setLine(options, section, key, value);
    *actualLength = (int)strlen(options);
    return MICR_ST_OK;
}

int MTMICRSetIndexValue(char *options, const char *section, const char *key, int index, const char *value, int *actualLength)
{
    char name[256];
    indexedKey(name, sizeof name, key, index);
    return MTMICRSetValue(options, section, name, value, actualLength);
}

int MTMICRGetValue(const char *docInfo, const char *section, const char *key, char *response, int *responseLength)
{
    return getLine(docInfo, section, key, response, responseLength);
}

int MTMICRGetIndexValue(const char *docInfo, const char *section, const char *key, int index, char *response, int *responseLength)
{
    char name[256];
    indexedKey(name, sizeof name, key, index);
    return getLine(docInfo, section, name, response, responseLength);
}

/* A device is there when one is configured (a non-empty name). */
int MTMICROpenDevice(const char *deviceName)
{
    return deviceName && *deviceName ? MICR_ST_OK : MICR_ST_DEVICE_NOT_FOUND;
}

int MTMICRCloseDevice(const char *deviceName)
{
    (void)deviceName;
    return MICR_ST_OK;
}

static void image(char *response, const char *dir, const char *file, int side)
{
    char path[1024], name[64], size[32];
    FILE *f;
    long length = 0;
    snprintf(path, sizeof path, "%s/%s", dir, file);
    f = fopen(path, "rb");
    if (f)
    {
        fseek(f, 0, SEEK_END);
        length = ftell(f);
        fclose(f);
    }
    snprintf(size, sizeof size, "%ld", length);
    indexedKey(name, sizeof name, "ImageSize", side);
    setLine(response, "ImageInfo", name, size);
    indexedKey(name, sizeof name, "ImageURL", side);
    setLine(response, "ImageInfo", name, path);
}

int MTMICRProcessCheck(const char *deviceName, const char *options, char *response, int *responseLength)
{
    const char *dir = getenv("MTXMLMCR_CHECK_DIR");
    char path[1024], line[1024];
    FILE *micr;
    (void)options;
    if (MTMICROpenDevice(deviceName) != MICR_ST_OK) return MICR_ST_DEVICE_NOT_FOUND;
    if (!dir) return MICR_ST_HOPPER_EMPTY;
    snprintf(path, sizeof path, "%s/micr.txt", dir);
    micr = fopen(path, "r");
    if (!micr) return MICR_ST_HOPPER_EMPTY;

    response[0] = 0;
    setLine(response, "CommandStatus", "ReturnCode", "0");
    while (fgets(line, sizeof line, micr))
    {
        line[strcspn(line, "\r\n")] = 0;
        if (strchr(line, '='))
        {
            append(response, "DocInfo.");
            append(response, line);
            append(response, "\n");
        }
    }
    fclose(micr);
    setLine(response, "DeviceCapabilities", "AutoFeed", "NO");
    image(response, dir, "front.tif", 1);
    image(response, dir, "back.tif", 2);
    *responseLength = (int)strlen(response);
    return MICR_ST_OK;
}

int MTMICRGetImage(const char *deviceName, const char *imageID, unsigned char *imageBuf, int *bufLength)
{
    FILE *f = fopen(imageID, "rb");
    (void)deviceName;
    if (!f) return MICR_ST_IMAGE_NOT_FOUND;
    *bufLength = (int)fread(imageBuf, 1, (size_t)*bufLength, f);
    fclose(f);
    return MICR_ST_OK;
}
