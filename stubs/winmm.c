/*
 * Stand-in for Windows MCI (winmm.dll), the PC's sound card, for FenriLia under Mono on Linux.
 * It exports mciSendStringA as Frm_Menu declares it and makes no sound: "open" reads the length
 * of a WAV (RIFF header) or MP3 (first frame's bitrate, file size past an ID3v2 tag) file, and
 * play, pause, stop, close, status (mode, position, length, volume) and setaudio volume run on a
 * real-time clock for each alias. Replies are written NUL-terminated within the reply length.
 */
#include <stdio.h>
#include <string.h>
#include <strings.h>
#include <time.h>

#define ERR_UNRECOGNIZED_COMMAND 261
#define ERR_INVALID_DEVICE_NAME 263
#define ERR_FILE_NOT_FOUND 275
#define ERR_DUPLICATE_ALIAS 289
#define ERR_INVALID_FILE 296
#define DEVICES 8

typedef struct {
    char alias[128];
    long length, position, volume; /* milliseconds, volume 0..1000 */
    int playing, paused;
    double started;                /* seconds on the clock when play began */
} device;

static device devices[DEVICES];

static double now(void) {
    struct timespec t;
    clock_gettime(CLOCK_MONOTONIC, &t);
    return t.tv_sec + t.tv_nsec / 1e9;
}

/* Brings the position up to the clock; a device that reaches its length stops there. */
static void update(device *d) {
    if (!d->playing) return;
    double t = now();
    d->position += (long)((t - d->started) * 1000);
    d->started = t;
    if (d->position >= d->length) { d->position = d->length; d->playing = 0; }
}

static device *find(const char *alias) {
    for (int i = 0; i < DEVICES; i++)
        if (devices[i].alias[0] && strcasecmp(devices[i].alias, alias) == 0) return &devices[i];
    return NULL;
}

static unsigned long le(const unsigned char *p, int n) {
    unsigned long v = 0;
    while (n--) v = (v << 8) | p[n];
    return v;
}

static long wav_length(FILE *f) {
    unsigned char h[12], c[8], fmt[16];
    unsigned long rate = 0;
    if (fread(h, 1, 12, f) != 12 || memcmp(h, "RIFF", 4) || memcmp(h + 8, "WAVE", 4)) return -1;
    while (fread(c, 1, 8, f) == 8) {
        unsigned long size = le(c + 4, 4);
        if (!memcmp(c, "fmt ", 4)) {
            if (size < 16 || fread(fmt, 1, 16, f) != 16) return -1;
            rate = le(fmt + 8, 4);
            size -= 16;
        } else if (!memcmp(c, "data", 4)) {
            return rate ? (long)(size * 1000ULL / rate) : -1;
        }
        fseek(f, size + (size & 1), SEEK_CUR);
    }
    return -1;
}

static long mp3_length(FILE *f) {
    static const int kbps[2][3][15] = {
        {{0, 32, 64, 96, 128, 160, 192, 224, 256, 288, 320, 352, 384, 416, 448},
         {0, 32, 48, 56, 64, 80, 96, 112, 128, 160, 192, 224, 256, 320, 384},
         {0, 32, 40, 48, 56, 64, 80, 96, 112, 128, 160, 192, 224, 256, 320}},
        {{0, 32, 48, 56, 64, 80, 96, 112, 128, 144, 160, 176, 192, 224, 256},
         {0, 8, 16, 24, 32, 40, 48, 56, 64, 80, 96, 112, 128, 144, 160},
         {0, 8, 16, 24, 32, 40, 48, 56, 64, 80, 96, 112, 128, 144, 160}}};
    unsigned char h[10];
    long start = 0, size;
    fseek(f, 0, SEEK_END);
    size = ftell(f);
    rewind(f);
    if (fread(h, 1, 10, f) == 10 && !memcmp(h, "ID3", 3))
        start = 10 + ((h[6] & 127L) << 21 | (h[7] & 127L) << 14 | (h[8] & 127L) << 7 | (h[9] & 127L)) + (h[5] & 16 ? 10 : 0);
    for (long at = start; at + 4 <= size && at < start + 65536; at++) {
        fseek(f, at, SEEK_SET);
        if (fread(h, 1, 4, f) != 4) break;
        int version = (h[1] >> 3) & 3, layer = (h[1] >> 1) & 3, index = h[2] >> 4;
        if (h[0] != 0xFF || (h[1] & 0xE0) != 0xE0 || version == 1 || layer == 0 || index == 0 || index == 15) continue;
        return (long)((size - start) * 8 / kbps[version == 3 ? 0 : 1][3 - layer][index]);
    }
    return -1;
}

static int open_device(const char *args) {
    char path[1024], word[16], alias[128];
    const char *rest;
    while (*args == ' ') args++;
    if (*args == '"') {
        const char *end = strchr(args + 1, '"');
        if (!end) return ERR_FILE_NOT_FOUND;
        snprintf(path, sizeof path, "%.*s", (int)(end - args - 1), args + 1);
        rest = end + 1;
    } else {
        int n = (int)strcspn(args, " ");
        snprintf(path, sizeof path, "%.*s", n, args);
        rest = args + n;
    }
    if (sscanf(rest, " %15s %127s", word, alias) != 2 || strcasecmp(word, "alias")) snprintf(alias, sizeof alias, "%.127s", path);
    if (find(alias)) return ERR_DUPLICATE_ALIAS;
    FILE *f = fopen(path, "rb");
    if (!f) return ERR_FILE_NOT_FOUND;
    long length = wav_length(f);
    if (length < 0) length = mp3_length(f);
    fclose(f);
    if (length < 0) return ERR_INVALID_FILE;
    for (int i = 0; i < DEVICES; i++)
        if (!devices[i].alias[0]) {
            devices[i] = (device){.length = length, .volume = 1000};
            snprintf(devices[i].alias, sizeof devices[i].alias, "%s", alias);
            return 0;
        }
    return ERR_INVALID_DEVICE_NAME;
}

int mciSendStringA(const char *command, char *reply, int replyLength, int callback) {
    char verb[32] = "", alias[128] = "", item[32] = "", word[16] = "", text[32];
    long volume = 0;
    int n = 0;
    (void)callback;
    if (sscanf(command, " %31s%n", verb, &n) != 1) return ERR_UNRECOGNIZED_COMMAND;
    if (!strcasecmp(verb, "open")) return open_device(command + n);
    int parts = sscanf(command + n, " %127s %31s %15s %ld", alias, item, word, &volume);
    device *d = find(alias);
    if (!d) return ERR_INVALID_DEVICE_NAME;
    update(d);
    if (!strcasecmp(verb, "play")) {
        d->playing = d->position < d->length;
        d->paused = 0;
        d->started = now();
    } else if (!strcasecmp(verb, "pause")) {
        d->paused = d->playing;
        d->playing = 0;
    } else if (!strcasecmp(verb, "stop")) {
        d->playing = d->paused = 0;
    } else if (!strcasecmp(verb, "close")) {
        d->alias[0] = 0;
    } else if (!strcasecmp(verb, "setaudio")) {
        if (parts != 4 || strcasecmp(item, "volume") || strcasecmp(word, "to")) return ERR_UNRECOGNIZED_COMMAND;
        d->volume = volume;
    } else if (!strcasecmp(verb, "status")) {
        if (!strcasecmp(item, "mode")) snprintf(text, sizeof text, "%s", d->playing ? "playing" : d->paused ? "paused" : "stopped");
        else if (!strcasecmp(item, "position")) snprintf(text, sizeof text, "%ld", d->position);
        else if (!strcasecmp(item, "length")) snprintf(text, sizeof text, "%ld", d->length);
        else if (!strcasecmp(item, "volume")) snprintf(text, sizeof text, "%ld", d->volume);
        else return ERR_UNRECOGNIZED_COMMAND;
        if (reply && replyLength > 0) snprintf(reply, replyLength, "%s", text);
    } else {
        return ERR_UNRECOGNIZED_COMMAND;
    }
    return 0;
}
