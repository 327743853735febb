/* Stand-in for Windows Embedded's fbwflib.dll (the File-Based Write Filter API), for running the
 * program off Windows. Build: gcc -shared -fPIC -o libfbwflib.so fbwflib.c
 *
 * It keeps the next-session settings of the filter, its cache compression and its pre-allocated
 * cache in a text file (path in FBWF_STATE_FILE, default fbwf-state.txt in the working folder),
 * written on each change. When it is loaded it takes the current-session settings from that
 * file, so starting the program again stands for restarting the machine. No file means all off. */
#include <stdint.h>
#include <stdio.h>
#include <stdlib.h>

#define ERROR_INVALID_FUNCTION 1
#define ERROR_WRITE_FAULT 29
#define ERROR_INVALID_PARAMETER 87

enum { FILTER, COMPRESSION, CACHE, SETTINGS };

static uint32_t current_session[SETTINGS], next_session[SETTINGS];

static const char *state_file(void)
{
    const char *path = getenv("FBWF_STATE_FILE");
    return path && *path ? path : "fbwf-state.txt";
}

__attribute__((constructor)) static void load(void)
{
    FILE *f = fopen(state_file(), "r");
    if (!f)
        return;
    for (int i = 0; i < SETTINGS; i++) {
        unsigned value = 0;
        if (fscanf(f, "%u", &value) == 1)
            current_session[i] = next_session[i] = value != 0;
    }
    fclose(f);
}

static uint32_t set_next(int setting, uint32_t on)
{
    next_session[setting] = on;
    FILE *f = fopen(state_file(), "w");
    if (!f)
        return ERROR_WRITE_FAULT;
    int written = fprintf(f, "%u %u %u\n", next_session[FILTER], next_session[COMPRESSION], next_session[CACHE]);
    return fclose(f) == 0 && written > 0 ? 0 : ERROR_WRITE_FAULT;
}

/* Compression and pre-allocation can only be switched while the filter is on for the next session. */
static uint32_t set_next_with_filter(int setting, uint32_t on)
{
    return next_session[FILTER] ? set_next(setting, on) : ERROR_INVALID_FUNCTION;
}

static uint32_t get(int setting, uint32_t *currentSession, uint32_t *nextSession)
{
    if (!currentSession || !nextSession)
        return ERROR_INVALID_PARAMETER;
    *currentSession = current_session[setting];
    *nextSession = next_session[setting];
    return 0;
}

uint32_t FbwfEnableFilter(void) { return set_next(FILTER, 1); }
uint32_t FbwfDisableFilter(void) { return set_next(FILTER, 0); }
uint32_t FbwfEnableCompression(void) { return set_next_with_filter(COMPRESSION, 1); }
uint32_t FbwfDisableCompression(void) { return set_next_with_filter(COMPRESSION, 0); }
uint32_t FbwfEnableCachePreAllocation(void) { return set_next_with_filter(CACHE, 1); }
uint32_t FbwfDisableCachePreAllocation(void) { return set_next_with_filter(CACHE, 0); }

uint32_t FbwfIsFilterEnabled(uint32_t *currentSession, uint32_t *nextSession)
{
    return get(FILTER, currentSession, nextSession);
}

uint32_t FbwfIsCompressionEnabled(uint32_t *currentSession, uint32_t *nextSession)
{
    return get(COMPRESSION, currentSession, nextSession);
}

uint32_t FbwfIsCachePreAllocationEnabled(uint32_t *currentSession, uint32_t *nextSession)
{
    return get(CACHE, currentSession, nextSession);
}
