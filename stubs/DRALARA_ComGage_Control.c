/*
 * Stand-in for the gauge controller's native control library DRALARA_ComGage_Control, which can't
 * be had here. It exports only the functions that src/Form1.vb calls, with the signatures of the
 * Declares in src/DRALARA_ComGage_Control.vb, and talks to the gauge host stand-in
 * (stubs/ComGageHost) over TCP: each call sends one request line, the function's name less
 * "Control_" with its arguments and any text argument last, and reads one reply line back, the
 * status and then the value. Status 0 is success; Control_Init returns 1 when it can't connect and
 * 2 when the host can't be resolved; 3 means no connection (or a lost one); others are the host's.
 * Build: gcc -shared -fPIC -o libDRALARA_ComGage_Control.so DRALARA_ComGage_Control.c
 */
#define _GNU_SOURCE /* strtod_l */
#include <locale.h>
#include <netdb.h>
#include <stdarg.h>
#include <stdio.h>
#include <stdlib.h>
#include <string.h>
#include <sys/socket.h>
#include <unistd.h>

#define MAX_INST 16
#define TEXT_MAX 99 /* the smallest buffer the form hands over holds 100 characters */
#define NO_CONNECTION 3

static int conn[MAX_INST] = {-1, -1, -1, -1, -1, -1, -1, -1, -1, -1, -1, -1, -1, -1, -1, -1};

static int *slot(short inst) { return inst >= 0 && inst < MAX_INST ? &conn[inst] : NULL; }

void Control_DeInit(short inst)
{
    int *fd = slot(inst);
    if (fd && *fd >= 0) {
        close(*fd);
        *fd = -1;
    }
}

short Control_Init(short inst, const char *host, short tcp)
{
    struct addrinfo hints = {0}, *res, *ai;
    char port[8];
    int *fd = slot(inst), s = -1;
    if (!fd)
        return NO_CONNECTION;
    Control_DeInit(inst);
    hints.ai_family = AF_UNSPEC;
    hints.ai_socktype = SOCK_STREAM;
    snprintf(port, sizeof port, "%u", (unsigned short)tcp);
    if (getaddrinfo(host, port, &hints, &res) != 0)
        return 2;
    for (ai = res; ai && s < 0; ai = ai->ai_next) {
        s = socket(ai->ai_family, ai->ai_socktype, ai->ai_protocol);
        if (s >= 0 && connect(s, ai->ai_addr, ai->ai_addrlen) != 0) {
            close(s);
            s = -1;
        }
    }
    freeaddrinfo(res);
    if (s < 0)
        return 1;
    *fd = s;
    return 0;
}

/* Sends one request line, formatted, and reads the reply line; on success the value part (after
 * the status) goes into value, cut to fit size. */
static short call(short inst, char *value, size_t size, const char *format, ...)
{
    char line[1024], reply[1024], *end;
    size_t got = 0;
    int len;
    long status;
    va_list args;
    int *fd = slot(inst);
    if (!fd || *fd < 0)
        return NO_CONNECTION;
    va_start(args, format);
    len = vsnprintf(line, sizeof line, format, args);
    va_end(args);
    if (len < 0 || (size_t)len >= sizeof line || send(*fd, line, len, MSG_NOSIGNAL) != len)
        goto lost;
    while (got == 0 || reply[got - 1] != '\n') {
        ssize_t n = got < sizeof reply - 1 ? recv(*fd, reply + got, 1, 0) : -1;
        if (n <= 0)
            goto lost;
        got += n;
    }
    reply[got - 1] = '\0';
    status = strtol(reply, &end, 10);
    if (end == reply)
        goto lost;
    if (status == 0 && value)
        snprintf(value, size, "%s", *end == ' ' ? end + 1 : end);
    return (short)status;
lost:
    Control_DeInit(inst);
    return NO_CONNECTION;
}

/* Numbers cross the wire in the C locale's form ("0.012"), whatever locale the program has set. */
static locale_t c_numbers(void)
{
    static locale_t c;
    if (!c)
        c = newlocale(LC_NUMERIC_MASK, "C", (locale_t)0);
    return c;
}

static short get_number(short inst, const char *name, int index, double *number)
{
    char value[64];
    short status = call(inst, value, sizeof value, "%s %d\n", name, index);
    if (status == 0)
        *number = strtod_l(value, NULL, c_numbers());
    return status;
}

static short set_number(short inst, const char *name, int index, double number)
{
    locale_t previous = uselocale(c_numbers());
    short status = call(inst, NULL, 0, "%s %d %.17g\n", name, index, number);
    uselocale(previous);
    return status;
}

short Control_GetActCharValue(short inst, short characteristic, double *value)
{
    return get_number(inst, "GetActCharValue", characteristic, value);
}

short Control_GetRegister(short inst, short regnum, double *value)
{
    return get_number(inst, "GetRegister", regnum, value);
}

short Control_SetRegister(short inst, short regnum, double value)
{
    return set_number(inst, "SetRegister", regnum, value);
}

/* Nominal, limits and masters cross as float. */
#define SINGLE_PAIR(NAME)                                                                          \
    short Control_Get_##NAME(short inst, short characteristic, float *value)                       \
    {                                                                                              \
        double number;                                                                             \
        short status = get_number(inst, "Get_" #NAME, characteristic, &number);                    \
        if (status == 0)                                                                           \
            *value = (float)number;                                                                \
        return status;                                                                             \
    }                                                                                              \
    short Control_Set_##NAME(short inst, short characteristic, float value)                        \
    {                                                                                              \
        return set_number(inst, "Set_" #NAME, characteristic, value);                              \
    }

SINGLE_PAIR(Nominal)
SINGLE_PAIR(USL)
SINGLE_PAIR(UCL)
SINGLE_PAIR(LCL)
SINGLE_PAIR(LSL)
SINGLE_PAIR(Master1)
SINGLE_PAIR(Master2)

short Control_Get_Resolution(short inst, short characteristic, short *value)
{
    double number;
    short status = get_number(inst, "Get_Resolution", characteristic, &number);
    if (status == 0)
        *value = (short)number;
    return status;
}

short Control_Set_Resolution(short inst, short characteristic, short value)
{
    return set_number(inst, "Set_Resolution", characteristic, value);
}

#define TEXT_PAIR(NAME)                                                                            \
    short Control_Get_##NAME(short inst, short characteristic, char *text)                         \
    {                                                                                              \
        return call(inst, text, TEXT_MAX + 1, "Get_" #NAME " %d\n", characteristic);               \
    }                                                                                              \
    short Control_Set_##NAME(short inst, short characteristic, const char *text)                   \
    {                                                                                              \
        return call(inst, NULL, 0, "Set_" #NAME " %d %s\n", characteristic, text);                 \
    }

TEXT_PAIR(CharUnit)
TEXT_PAIR(CharName)

short Control_Set_RIDataSet(short inst, short dataset, short characteristic, const char *content)
{
    return call(inst, NULL, 0, "Set_RIDataSet %d %d %s\n", dataset, characteristic, content);
}

short Control_Read_RIDataSet(short inst, short dataset, short characteristic, char *content)
{
    return call(inst, content, TEXT_MAX + 1, "Read_RIDataSet %d %d\n", dataset, characteristic);
}

short Control_ChangeTestOrder(short inst, const char *order) { return call(inst, NULL, 0, "ChangeTestOrder %s\n", order); }
short Control_Dublicate_TestOrder(short inst, const char *order) { return call(inst, NULL, 0, "Dublicate_TestOrder %s\n", order); }
short Control_Get_ActTestOrder(short inst, char *text) { return call(inst, text, TEXT_MAX + 1, "Get_ActTestOrder\n"); }
short Control_Get_ActTestScheme(short inst, char *text) { return call(inst, text, TEXT_MAX + 1, "Get_ActTestScheme\n"); }
short Control_Get_ActTestStep(short inst, char *text) { return call(inst, text, TEXT_MAX + 1, "Get_ActTestStep\n"); }
short Control_Get_TestOrderNames(short inst, char *text) { return call(inst, text, TEXT_MAX + 1, "Get_TestOrderNames\n"); }

short Control_Get_GTrigVal(short inst, short *characteristic, double *value)
{
    char value_text[96], *end;
    short status = call(inst, value_text, sizeof value_text, "Get_GTrigVal\n");
    if (status == 0) {
        *characteristic = (short)strtol(value_text, &end, 10);
        *value = strtod_l(end, NULL, c_numbers());
    }
    return status;
}
