/*
 * Stand-in for the MCI sequencer of winmm.dll, for Linux and Mono, where no such DLL exists.
 * MidiFile drives it with mciSendStringA: open "file" type sequencer alias NAME, status NAME
 * length, status NAME mode, play NAME, stop NAME and close NAME. It opens only a MIDI file that
 * exists, answers the song's length in milliseconds from the file itself and keeps each song's
 * state. Having no speaker, it writes one line to standard error for each song it starts or stops.
 */
#include <stdio.h>
#include <stdlib.h>
#include <string.h>
#include <time.h>

#define MCIERR_UNRECOGNIZED_COMMAND 261
#define MCIERR_INVALID_DEVICE_NAME 263
#define MCIERR_OUT_OF_MEMORY 264
#define MCIERR_MISSING_PARAMETER 273
#define MCIERR_FILE_NOT_FOUND 275
#define MCIERR_DUPLICATE_ALIAS 289
#define MCIERR_INVALID_FILE 296

#define MAX_SONGS 256
#define MAX_TEMPOS 256

typedef struct {
    char alias[64];
    char path[1024];
    long length_ms;
    int playing;
    double started;
} Song;

static Song songs[MAX_SONGS];

static double now_ms(void)
{
    struct timespec t;
    clock_gettime(CLOCK_MONOTONIC, &t);
    return t.tv_sec * 1000.0 + t.tv_nsec / 1e6;
}

static unsigned long be(const unsigned char *p, int n)
{
    unsigned long v = 0;
    while (n-- > 0)
        v = (v << 8) | *p++;
    return v;
}

static int read_vlq(const unsigned char **p, const unsigned char *end, unsigned long *v)
{
    *v = 0;
    for (int i = 0; i < 4 && *p < end; i++) {
        unsigned char b = *(*p)++;
        *v = (*v << 7) | (b & 0x7F);
        if (!(b & 0x80))
            return 1;
    }
    return 0;
}

/* Length in milliseconds of a Standard MIDI File held in data, or -1 when it is not one. */
static long midi_length_ms(const unsigned char *data, long size)
{
    unsigned long tempo_tick[MAX_TEMPOS], tempo_us[MAX_TEMPOS], last_tick = 0;
    int tempos = 0;
    if (size < 14 || memcmp(data, "MThd", 4) != 0 || be(data + 4, 4) < 6)
        return -1;
    unsigned tracks = be(data + 10, 2), division = be(data + 12, 2);
    const unsigned char *p = data + 8 + be(data + 4, 4), *end = data + size;
    for (unsigned t = 0; t < tracks; t++) {
        if (end - p < 8 || memcmp(p, "MTrk", 4) != 0 || (unsigned long)(end - p - 8) < be(p + 4, 4))
            return -1;
        const unsigned char *q = p + 8, *track_end = q + be(p + 4, 4);
        unsigned long tick = 0, delta, len;
        unsigned char status = 0;
        while (q < track_end) {
            if (!read_vlq(&q, track_end, &delta) || q >= track_end)
                return -1;
            tick += delta;
            if (*q & 0x80)
                status = *q++;
            if (status == 0xFF) {
                if (q >= track_end)
                    return -1;
                unsigned char type = *q++;
                if (!read_vlq(&q, track_end, &len) || len > (unsigned long)(track_end - q))
                    return -1;
                if (type == 0x51 && len == 3 && tempos < MAX_TEMPOS) {
                    tempo_tick[tempos] = tick;
                    tempo_us[tempos++] = be(q, 3);
                }
                q += len;
                if (type == 0x2F)
                    break;
            } else if (status == 0xF0 || status == 0xF7) {
                if (!read_vlq(&q, track_end, &len) || len > (unsigned long)(track_end - q))
                    return -1;
                q += len;
            } else if (status >= 0x80) {
                q += ((status & 0xF0) == 0xC0 || (status & 0xF0) == 0xD0) ? 1 : 2;
            } else {
                return -1;
            }
        }
        if (tick > last_tick)
            last_tick = tick;
        p = track_end;
    }
    if (division & 0x8000) {
        int frames = -(signed char)(division >> 8), per_frame = division & 0xFF;
        return frames > 0 && per_frame > 0 ? (long)(last_tick * 1000.0 / (frames * per_frame)) : -1;
    }
    if (division == 0)
        return -1;
    /* Tempo events may come from several tracks: sort them by tick, then add up each stretch. */
    for (int i = 1; i < tempos; i++)
        for (int j = i; j > 0 && tempo_tick[j - 1] > tempo_tick[j]; j--) {
            unsigned long a = tempo_tick[j], b = tempo_us[j];
            tempo_tick[j] = tempo_tick[j - 1], tempo_us[j] = tempo_us[j - 1];
            tempo_tick[j - 1] = a, tempo_us[j - 1] = b;
        }
    double us = 0;
    unsigned long from = 0, current = 500000;
    for (int i = 0; i < tempos && tempo_tick[i] < last_tick; i++) {
        us += (double)(tempo_tick[i] - from) * current / division;
        from = tempo_tick[i];
        current = tempo_us[i];
    }
    us += (double)(last_tick - from) * current / division;
    return (long)(us / 1000);
}

static Song *find(const char *alias)
{
    for (int i = 0; i < MAX_SONGS; i++)
        if (songs[i].alias[0] && strcmp(songs[i].alias, alias) == 0)
            return &songs[i];
    return NULL;
}

static int open_song(const char *path, const char *alias)
{
    if (find(alias))
        return MCIERR_DUPLICATE_ALIAS;
    FILE *f = fopen(path, "rb");
    if (!f)
        return MCIERR_FILE_NOT_FOUND;
    fseek(f, 0, SEEK_END);
    long size = ftell(f);
    rewind(f);
    unsigned char *data = size > 0 ? malloc(size) : NULL;
    long length = data && fread(data, 1, size, f) == (size_t)size ? midi_length_ms(data, size) : -1;
    free(data);
    fclose(f);
    if (length < 0)
        return MCIERR_INVALID_FILE;
    for (int i = 0; i < MAX_SONGS; i++)
        if (!songs[i].alias[0]) {
            snprintf(songs[i].alias, sizeof songs[i].alias, "%s", alias);
            snprintf(songs[i].path, sizeof songs[i].path, "%s", path);
            songs[i].length_ms = length;
            songs[i].playing = 0;
            return 0;
        }
    return MCIERR_OUT_OF_MEMORY;
}

static int answer(char *ret, unsigned int size, const char *text)
{
    if (ret && size)
        snprintf(ret, size, "%s", text);
    return 0;
}

int mciSendStringA(const char *command, char *ret, unsigned int ret_size, void *callback)
{
    char verb[16], path[1024], alias[64], item[16];
    (void)callback;
    answer(ret, ret_size, "");
    if (sscanf(command, "%15s", verb) != 1)
        return MCIERR_MISSING_PARAMETER;
    if (strcmp(verb, "open") == 0) {
        if (sscanf(command, "open \"%1023[^\"]\" type sequencer alias %63s", path, alias) != 2)
            return MCIERR_MISSING_PARAMETER;
        return open_song(path, alias);
    }
    if (sscanf(command, "%*s %63s", alias) != 1)
        return MCIERR_MISSING_PARAMETER;
    Song *song = find(alias);
    if (!song)
        return MCIERR_INVALID_DEVICE_NAME;
    if (song->playing && now_ms() - song->started >= song->length_ms)
        song->playing = 0;
    if (strcmp(verb, "status") == 0) {
        char text[32];
        if (sscanf(command, "status %*s %15s", item) != 1)
            return MCIERR_MISSING_PARAMETER;
        if (strcmp(item, "length") == 0) {
            snprintf(text, sizeof text, "%ld", song->length_ms);
            return answer(ret, ret_size, text);
        }
        if (strcmp(item, "mode") == 0)
            return answer(ret, ret_size, song->playing ? "playing" : "stopped");
        return MCIERR_UNRECOGNIZED_COMMAND;
    }
    if (strcmp(verb, "play") == 0) {
        song->playing = 1;
        song->started = now_ms();
        fprintf(stderr, "winmm: playing %s (%ld ms)\n", song->path, song->length_ms);
        return 0;
    }
    if (strcmp(verb, "stop") == 0) {
        if (song->playing)
            fprintf(stderr, "winmm: stopped %s\n", song->path);
        song->playing = 0;
        return 0;
    }
    if (strcmp(verb, "close") == 0) {
        song->alias[0] = 0;
        return 0;
    }
    return MCIERR_UNRECOGNIZED_COMMAND;
}
