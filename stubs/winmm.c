/* Stand-in for winmm.dll, the Windows sound device, which Mono cannot load here. There is no
 * sound device: sndPlaySoundA plays nothing, and mciSendStringA "records" silence as long as the
 * time between record and stop. Built as libwinmm.so, to which src/App.config maps WINMM. */
#include <stdio.h>
#include <string.h>
#include <time.h>

#define RATE 8000
#define ERR_UNKNOWN 274 /* MCIERR_UNRECOGNIZED_COMMAND */
#define ERR_DEVICE 263  /* MCIERR_INVALID_DEVICE_NAME */
#define ERR_FILE 286    /* MCIERR_FILE_NOT_SAVED */

static int opened, recording;
static double started, recorded;

static double seconds_now(void)
{
    struct timespec t;
    clock_gettime(CLOCK_MONOTONIC, &t);
    return t.tv_sec + t.tv_nsec / 1e9;
}

/* Windows paths come as they are: '\' is read as '/' and the quotes are dropped. */
static void unix_path(const char *from, char *to, size_t size)
{
    size_t n = 0;
    for (; *from && n + 1 < size; from++)
        if (*from != '"')
            to[n++] = *from == '\\' ? '/' : *from;
    to[n] = 0;
}

static void put32(FILE *f, unsigned v) { unsigned char b[4] = {v, v >> 8, v >> 16, v >> 24}; fwrite(b, 1, 4, f); }
static void put16(FILE *f, unsigned v) { unsigned char b[2] = {v, v >> 8}; fwrite(b, 1, 2, f); }

/* A mono 8-bit PCM WAV file of the recorded length, all silence. */
static int save_wav(const char *path)
{
    unsigned i, samples = (unsigned)(recorded * RATE);
    FILE *f = fopen(path, "wb");
    if (!f)
        return ERR_FILE;
    fwrite("RIFF", 1, 4, f); put32(f, 36 + samples); fwrite("WAVEfmt ", 1, 8, f);
    put32(f, 16); put16(f, 1); put16(f, 1); put32(f, RATE); put32(f, RATE); put16(f, 1); put16(f, 8);
    fwrite("data", 1, 4, f); put32(f, samples);
    for (i = 0; i < samples; i++)
        fputc(0x80, f);
    return fclose(f) == 0 ? 0 : ERR_FILE;
}

int sndPlaySoundA(const char *name, unsigned flags)
{
    char path[4096], head[12];
    FILE *f;
    int ok;
    (void)flags;
    if (!name)
        return 0;
    unix_path(name, path, sizeof path);
    f = fopen(path, "rb");
    if (!f)
        return 0;
    ok = fread(head, 1, 12, f) == 12 && !memcmp(head, "RIFF", 4) && !memcmp(head + 8, "WAVE", 4);
    fclose(f);
    return ok;
}

int mciSendStringA(const char *command, char *ret, unsigned retlen, void *callback)
{
    char path[4096];
    (void)ret; (void)retlen; (void)callback;
    if (!command)
        return ERR_UNKNOWN;
    if (!strcmp(command, "open new type waveaudio alias file")) {
        opened = 1; recording = 0; recorded = 0;
        return 0;
    }
    if (strcmp(command, "record file") && strcmp(command, "stop file") &&
        strcmp(command, "close file") && strncmp(command, "save file ", 10))
        return ERR_UNKNOWN;
    if (!opened)
        return ERR_DEVICE;
    if (!strcmp(command, "record file")) {
        recording = 1;
        started = seconds_now();
    } else if (!strcmp(command, "stop file")) {
        if (recording)
            recorded = seconds_now() - started;
        recording = 0;
    } else if (!strcmp(command, "close file")) {
        opened = recording = 0;
    } else {
        unix_path(command + 10, path, sizeof path);
        return save_wav(path);
    }
    return 0;
}
