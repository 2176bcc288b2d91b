/*
 * The program's native library (xtifsbmt.dll on Windows, libxtifsbmt.so here), bound by
 * ordinal from Module1:
 *   #2 GetDataFile        the data-file name of a spooler printer's driver
 *   #5 SpoolJobandHeader  header file + document + UEL string as one job
 *   #6 SpoolJob           a document as it is
 * The functions are compiled under their names and the build renames the symbols to the
 * ordinals. The spooler is CUPS; printMethod " 0" spools to a CUPS queue, " 1" sends straight
 * to the printer's raw port and " 2" to its LPD queue (RFC 1179).
 */
#define _GNU_SOURCE
#include <cups/cups.h>
#include <cups/ppd.h>
#include <netdb.h>
#include <stdio.h>
#include <stdlib.h>
#include <string.h>
#include <sys/socket.h>
#include <unistd.h>

typedef unsigned short utf16;

/* Writes the *PCFileName of the printer's PPD into dataFile; returns its length, 0 if none. */
short GetDataFile(const char *printerName, char *dataFile)
{
    const char *ppd = cupsGetPPD(printerName);
    char line[1024], name[256] = "";
    FILE *f;
    if (!ppd)
        return 0;
    if ((f = fopen(ppd, "r"))) {
        while (fgets(line, sizeof line, f))
            if (sscanf(line, "*PCFileName: \"%255[^\"]\"", name) == 1)
                break;
        fclose(f);
    }
    unlink(ppd);
    if (!name[0])
        return 0;
    strcpy(dataFile, name);
    return (short)strlen(name);
}

/* Appends a file's bytes to the job buffer. */
static int append_file(const char *file, char **data, size_t *size)
{
    char path[4096], *grown;
    size_t i, n;
    long length;
    FILE *f;
    for (i = 0; file[i] && i + 1 < sizeof path; i++)
        path[i] = file[i] == '\\' ? '/' : file[i];
    path[i] = 0;
    if (!(f = fopen(path, "rb")))
        return 0;
    fseek(f, 0, SEEK_END);
    length = ftell(f);
    fseek(f, 0, SEEK_SET);
    if (length < 0 || !(grown = realloc(*data, *size + (size_t)length + 1))) {
        fclose(f);
        return 0;
    }
    *data = grown;
    n = fread(*data + *size, 1, (size_t)length, f);
    fclose(f);
    *size += n;
    return n == (size_t)length;
}

/* Reads the next NUL-ended UTF-16 part of the printer string as UTF-8. */
static const utf16 *next_part(const utf16 *s, char *out, size_t size)
{
    size_t n = 0;
    for (; *s; s++) {
        unsigned c = *s;
        if (c >= 0xD800 && c < 0xDC00 && s[1] >= 0xDC00 && s[1] < 0xE000)
            c = 0x10000 + ((c - 0xD800) << 10) + (*++s - 0xDC00);
        if (n + 5 > size)
            continue;
        if (c < 0x80) {
            out[n++] = (char)c;
        } else if (c < 0x800) {
            out[n++] = (char)(0xC0 | (c >> 6));
            out[n++] = (char)(0x80 | (c & 0x3F));
        } else if (c < 0x10000) {
            out[n++] = (char)(0xE0 | (c >> 12));
            out[n++] = (char)(0x80 | ((c >> 6) & 0x3F));
            out[n++] = (char)(0x80 | (c & 0x3F));
        } else {
            out[n++] = (char)(0xF0 | (c >> 18));
            out[n++] = (char)(0x80 | ((c >> 12) & 0x3F));
            out[n++] = (char)(0x80 | ((c >> 6) & 0x3F));
            out[n++] = (char)(0x80 | (c & 0x3F));
        }
    }
    out[n] = 0;
    return *s ? s : s + 1;
}

static int spool_cups(const char *printer, const char *title, const char *data, size_t size)
{
    cups_option_t *options = NULL;
    int num_options = cupsAddOption("raw", "true", 0, &options);
    int job = cupsCreateJob(CUPS_HTTP_DEFAULT, printer, title, num_options, options);
    int ok = 0;
    cupsFreeOptions(num_options, options);
    if (job <= 0)
        return 0;
    if (cupsStartDocument(CUPS_HTTP_DEFAULT, printer, job, title, CUPS_FORMAT_RAW, 1) == HTTP_STATUS_CONTINUE)
        ok = cupsWriteRequestData(CUPS_HTTP_DEFAULT, data, size) == HTTP_STATUS_CONTINUE;
    return cupsFinishDocument(CUPS_HTTP_DEFAULT, printer) == IPP_STATUS_OK && ok;
}

static int connect_to(const char *address, const char *port)
{
    struct addrinfo hints = {0}, *found, *a;
    int fd = -1;
    hints.ai_socktype = SOCK_STREAM;
    if (getaddrinfo(address, port, &hints, &found) != 0)
        return -1;
    for (a = found; a && fd < 0; a = a->ai_next) {
        fd = socket(a->ai_family, a->ai_socktype, a->ai_protocol);
        if (fd >= 0 && connect(fd, a->ai_addr, a->ai_addrlen) != 0) {
            close(fd);
            fd = -1;
        }
    }
    freeaddrinfo(found);
    return fd;
}

static int send_all(int fd, const char *data, size_t size)
{
    while (size > 0) {
        ssize_t n = send(fd, data, size, MSG_NOSIGNAL);
        if (n <= 0)
            return 0;
        data += n;
        size -= (size_t)n;
    }
    return 1;
}

/* Sends an LPD command or file and waits for the printer's zero acknowledgement. */
static int send_acknowledged(int fd, const char *data, size_t size)
{
    char ack = 1;
    return send_all(fd, data, size) && recv(fd, &ack, 1, 0) == 1 && ack == 0;
}

static int spool_lpd(int fd, const char *queue, const char *title, const char *data, size_t size)
{
    char command[512], control[1024], host[256] = "localhost";
    const char *user = getenv("USER");
    int job = getpid() % 1000, n;
    gethostname(host, sizeof host - 1);
    n = snprintf(command, sizeof command, "\002%s\n", queue);
    if (!send_acknowledged(fd, command, (size_t)n))
        return 0;
    n = snprintf(control, sizeof control, "H%.31s\nP%.31s\nJ%.99s\nldfA%03d%.31s\nUdfA%03d%.31s\nN%.131s\n",
                 host, user ? user : "user", title, job, host, job, host, title);
    snprintf(command, sizeof command, "\002%d cfA%03d%.31s\n", n, job, host);
    if (!send_acknowledged(fd, command, strlen(command)) || !send_acknowledged(fd, control, (size_t)n + 1))
        return 0;
    snprintf(command, sizeof command, "\003%zu dfA%03d%.31s\n", size, job, host);
    if (!send_acknowledged(fd, command, strlen(command)) || !send_all(fd, data, size))
        return 0;
    return send_acknowledged(fd, "", 1);
}

/* Sends the job to the printer that printMethod and printerName name. */
static int spool(const utf16 *printerName, const char *title, const char *data, size_t size, const char *printMethod)
{
    char name[1024], port[64], queue[256];
    int method = atoi(printMethod), fd, ok;
    const utf16 *rest = next_part(printerName, name, sizeof name);
    if (method == 0)
        return spool_cups(name, title, data, size);
    rest = next_part(rest, port, sizeof port);
    next_part(rest, queue, sizeof queue);
    if ((fd = connect_to(name, port)) < 0)
        return 0;
    ok = method == 2 ? spool_lpd(fd, queue, title, data, size) : send_all(fd, data, size);
    close(fd);
    return ok;
}

int SpoolJob(const utf16 *printerName, const char *fileName, const char *printMethod)
{
    char *data = NULL;
    size_t size = 0;
    int ok = append_file(fileName, &data, &size) && spool(printerName, fileName, data, size, printMethod);
    free(data);
    return ok;
}

int SpoolJobandHeader(const utf16 *printerName, const char *fileName, const char *tempFile,
                      const char *uel, const char *printMethod)
{
    char *data = NULL, *grown;
    size_t size = 0, n = strlen(uel);
    int ok = append_file(tempFile, &data, &size) && append_file(fileName, &data, &size);
    if (ok && (grown = realloc(data, size + n + 1))) {
        data = grown;
        memcpy(data + size, uel, n);
        size += n;
        ok = spool(printerName, fileName, data, size, printMethod);
    } else {
        ok = 0;
    }
    free(data);
    return ok;
}
