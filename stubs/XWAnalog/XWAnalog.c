/* Stand-in for the boards' native analog drivers XW310.dll, XW304.dll and XW310C.dll: there is
   no board here. Built once a board, with -DXW310, -DXW304 or -DXW310C, into libXW310.so,
   libXW304.so and libXW310C.so, which Mono loads for those DLL names.
   The AO outputs are wired back to the AI inputs of the same number (XW304: its one AO to AI0),
   so those channels read the volts last written. Every other channel reads from outside: the
   environment value XW_AI, volts separated by commas, indexed by channel (missing ones 0).
   XW310C_GetAnanlogInType says differential when XW_AI_DIFF is 1.
   Every call writes one line to standard error that names it and the state it leaves. */
#include <stdio.h>
#include <stdlib.h>
#include <string.h>

#if defined(XW304)
#define FN(name) XW304_##name
#define BOARD "XW304"
#define AI_CHANNELS 6
#define AO_CHANNELS 1
#elif defined(XW310C)
#define FN(name) XW310C_##name
#define BOARD "XW310C"
#define AI_CHANNELS 8
#define AO_CHANNELS 2
#else
#define FN(name) XW310_##name
#define BOARD "XW310"
#define AI_CHANNELS 8
#define AO_CHANNELS 2
#endif

static float ao[AO_CHANNELS];
static int delay_ms;

static float outside(int channel)
{
    const char *volts = getenv("XW_AI");
    for (int i = 0; volts && i < channel; i++) {
        volts = strchr(volts, ',');
        if (volts)
            volts++;
    }
    return volts ? strtof(volts, NULL) : 0.0f;
}

static void analog_out(int channel, float value)
{
    if (channel < 0 || channel >= AO_CHANNELS) {
        fprintf(stderr, BOARD "_AnalogOut ch%d: no such channel\n", channel);
        return;
    }
    ao[channel] = value;
    fprintf(stderr, BOARD "_AnalogOut ch%d = %.3f V\n", channel, value);
}

/* ai_type is XW304's AI type, -1 on the boards that take none. */
static int read_ai(int channel, int ai_type, float *value)
{
    if (channel < 0 || channel >= AI_CHANNELS) {
        fprintf(stderr, BOARD "_ReadAi ch%d: no such channel\n", channel);
        return 0;
    }
    *value = channel < AO_CHANNELS ? ao[channel] : outside(channel);
    if (ai_type < 0)
        fprintf(stderr, BOARD "_ReadAi ch%d = %.3f V\n", channel, *value);
    else
        fprintf(stderr, BOARD "_ReadAi ch%d, AI type %d = %.3f V\n", channel, ai_type, *value);
    return 1;
}

void FN(Init)(void)
{
    memset(ao, 0, sizeof ao);
    fprintf(stderr, BOARD "_Init: every AO at 0.000 V\n");
}

void FN(SetDelay)(int delay)
{
    delay_ms = delay;
    fprintf(stderr, BOARD "_SetDelay %d ms\n", delay_ms);
}

#if defined(XW304)
void XW304_AnalogOut(float value)
{
    analog_out(0, value);
}

int XW304_ReadAi(int channel, int ai_type, float *value)
{
    return read_ai(channel, ai_type, value);
}
#else
void FN(AnalogOut)(int channel, float value)
{
    analog_out(channel, value);
}

int FN(ReadAi)(int channel, float *value)
{
    return read_ai(channel, -1, value);
}
#endif

#if defined(XW310C)
int XW310C_GetAnanlogInType(void)
{
    const char *diff = getenv("XW_AI_DIFF");
    int differential = diff && strcmp(diff, "1") == 0;
    fprintf(stderr, "XW310C_GetAnanlogInType: %s\n", differential ? "differential" : "single-ended");
    return differential;
}
#endif
