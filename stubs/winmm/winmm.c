/*
 * Stand-in for winmm.dll's mciSendStringA, the Windows multimedia command interface that Clip
 * Reader's Auto-Record sends its capture commands to. There is no capture device here, so it
 * records silence: "save" writes a PCM WAV in the format set with "set", as long as the time since
 * "record". A path with backslashes is opened with slashes, where Mono's MONO_IOMAP puts the
 * program's own file calls. Built into libwinmm.so beside Clip Reader.exe, which Mono loads for
 * Lib "winmm.dll".
 */
#include <stdio.h>
#include <stdlib.h>
#include <string.h>
#include <strings.h>
#include <time.h>

#define MCIERR_UNRECOGNIZED_COMMAND 261
#define MCIERR_FILE_NOT_SAVED 286

static int opened, recording;
static long bits = 8, rate = 11025, channels = 1;
static struct timespec started;

static void put32(FILE *f, unsigned long v) { for (int i = 0; i < 4; i++) fputc((v >> (8 * i)) & 0xff, f); }
static void put16(FILE *f, unsigned v) { fputc(v & 0xff, f); fputc((v >> 8) & 0xff, f); }

static int save(const char *path) {
    char name[4096];
    snprintf(name, sizeof name, "%s", path);
    for (char *c = name; *c; c++) if (*c == '\\') *c = '/';
    struct timespec now;
    clock_gettime(CLOCK_MONOTONIC, &now);
    double seconds = recording ? (now.tv_sec - started.tv_sec) + (now.tv_nsec - started.tv_nsec) / 1e9 : 0;
    unsigned long block = channels * bits / 8, frames = (unsigned long)(seconds * rate);
    unsigned long size = frames * block;
    FILE *f = fopen(name, "wb");
    if (!f) return MCIERR_FILE_NOT_SAVED;
    fwrite("RIFF", 1, 4, f); put32(f, 36 + size); fwrite("WAVEfmt ", 1, 8, f);
    put32(f, 16); put16(f, 1); put16(f, channels); put32(f, rate); put32(f, rate * block);
    put16(f, block); put16(f, bits);
    fwrite("data", 1, 4, f); put32(f, size);
    int silence = bits == 8 ? 0x80 : 0;
    for (unsigned long i = 0; i < size; i++) fputc(silence, f);
    return fclose(f) == 0 ? 0 : MCIERR_FILE_NOT_SAVED;
}

int mciSendStringA(const char *command, char *returned, unsigned length, void *callback) {
    char verb[32] = "", alias[64] = "", item[64] = "";
    long value = 0;
    int used = 0;
    if (returned && length) returned[0] = 0;
    sscanf(command, "%31s %63s %n", verb, alias, &used);
    if (!strcasecmp(verb, "open")) {
        opened = 1; recording = 0; bits = 8; rate = 11025; channels = 1;
        return 0;
    }
    if (!opened) return MCIERR_UNRECOGNIZED_COMMAND;
    if (!strcasecmp(verb, "set") && sscanf(command + used, "%63s %ld", item, &value) == 2) {
        if (!strcasecmp(item, "bitspersample")) bits = value;
        else if (!strcasecmp(item, "samplespersec")) rate = value;
        else if (!strcasecmp(item, "channels")) channels = value;
        else return MCIERR_UNRECOGNIZED_COMMAND;
        return 0;
    }
    if (!strcasecmp(verb, "record")) {
        recording = 1;
        clock_gettime(CLOCK_MONOTONIC, &started);
        return 0;
    }
    if (!strcasecmp(verb, "save")) return save(command + used);
    if (!strcasecmp(verb, "close")) {
        opened = recording = 0;
        return 0;
    }
    return MCIERR_UNRECOGNIZED_COMMAND;
}
