/* Stand-in for the Windows winmm.dll MIDI output: there is no MIDI device on this machine.
 * It reports one output device and writes each message it is sent (short and long) as hex
 * bytes, one message a line, to the file that the environment variable WINMM_STUB_LOG names
 * (nothing is written when it is unset). Mono loads it for "winmm.dll" as libwinmm.so.
 * Build: gcc -shared -fPIC -o libwinmm.so winmm.c */
#include <stdio.h>
#include <stdlib.h>
#include <string.h>
#include <stdint.h>

typedef struct {
    unsigned short wMid, wPid;
    unsigned int vDriverVersion;
    char szPname[32];
    unsigned short wTechnology, wVoices, wNotes, wChannelMask;
    unsigned int dwSupport;
} MIDIOUTCAPSA;

typedef struct {
    unsigned char *lpData;
    unsigned int dwBufferLength, dwBytesRecorded;
    uintptr_t dwUser;
    unsigned int dwFlags;
} MIDIHDR_HEAD;

#define MMSYSERR_NOERROR 0
#define MMSYSERR_BADDEVICEID 2
#define MMSYSERR_INVALHANDLE 5
#define MIDIERR_UNPREPARED 64
#define MHDR_DONE 1
#define MHDR_PREPARED 2

static int is_open;
static const intptr_t HANDLE = 0x4D49; /* the one open device */

static void log_bytes(const unsigned char *b, unsigned int n)
{
    const char *path = getenv("WINMM_STUB_LOG");
    FILE *f;
    unsigned int i;
    if (!path || !*path) return;
    f = fopen(path, "a");
    if (!f) return;
    for (i = 0; i < n; i++) fprintf(f, "%s%02X", i ? " " : "", b[i]);
    fputc('\n', f);
    fclose(f);
}

/* the number of data bytes that follow a status byte */
static unsigned int short_len(unsigned char status)
{
    switch (status & 0xF0) {
    case 0xC0: case 0xD0: return 2;
    case 0xF0: return status == 0xF2 ? 3 : (status == 0xF1 || status == 0xF3) ? 2 : 1;
    default: return 3;
    }
}

unsigned int midiOutGetNumDevs(void) { return 1; }

unsigned int midiOutGetDevCapsA(int id, MIDIOUTCAPSA *caps, unsigned int size)
{
    if (id != 0 && id != -1) return MMSYSERR_BADDEVICEID;
    if (!caps || size < sizeof(MIDIOUTCAPSA)) return MMSYSERR_INVALHANDLE;
    memset(caps, 0, sizeof(MIDIOUTCAPSA));
    strcpy(caps->szPname, "Stub MIDI Out");
    caps->wTechnology = 1; /* MOD_MIDIPORT */
    caps->wChannelMask = 0xFFFF;
    return MMSYSERR_NOERROR;
}

unsigned int midiOutOpen(intptr_t *handle, int id, intptr_t cb, intptr_t inst, unsigned int flags)
{
    (void)cb; (void)inst; (void)flags;
    if (id != 0 && id != -1) return MMSYSERR_BADDEVICEID;
    is_open = 1;
    *handle = HANDLE;
    return MMSYSERR_NOERROR;
}

unsigned int midiOutReset(intptr_t h) { return h == HANDLE && is_open ? MMSYSERR_NOERROR : MMSYSERR_INVALHANDLE; }

unsigned int midiOutClose(intptr_t h)
{
    if (h != HANDLE || !is_open) return MMSYSERR_INVALHANDLE;
    is_open = 0;
    return MMSYSERR_NOERROR;
}

unsigned int midiOutShortMsg(intptr_t h, unsigned int msg)
{
    unsigned char b[3] = { msg & 0xFF, (msg >> 8) & 0xFF, (msg >> 16) & 0xFF };
    if (h != HANDLE || !is_open) return MMSYSERR_INVALHANDLE;
    log_bytes(b, short_len(b[0]));
    return MMSYSERR_NOERROR;
}

unsigned int midiOutPrepareHeader(intptr_t h, MIDIHDR_HEAD *hdr, unsigned int size)
{
    (void)size;
    if (h != HANDLE || !is_open) return MMSYSERR_INVALHANDLE;
    hdr->dwFlags |= MHDR_PREPARED;
    return MMSYSERR_NOERROR;
}

unsigned int midiOutUnprepareHeader(intptr_t h, MIDIHDR_HEAD *hdr, unsigned int size)
{
    (void)size;
    if (h != HANDLE) return MMSYSERR_INVALHANDLE;
    hdr->dwFlags &= ~MHDR_PREPARED;
    return MMSYSERR_NOERROR;
}

unsigned int midiOutLongMsg(intptr_t h, MIDIHDR_HEAD *hdr, unsigned int size)
{
    (void)size;
    if (h != HANDLE || !is_open) return MMSYSERR_INVALHANDLE;
    if (!(hdr->dwFlags & MHDR_PREPARED)) return MIDIERR_UNPREPARED;
    log_bytes(hdr->lpData, hdr->dwBufferLength);
    hdr->dwFlags |= MHDR_DONE;
    return MMSYSERR_NOERROR;
}
