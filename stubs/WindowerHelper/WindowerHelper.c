/* Stand-in for the WindowerHelper DLL: keyboard and text helpers that write to the host's
 * shared memories, laid out as windower.h says. Built as libWindowerHelper.so for Mono. */
#include <fcntl.h>
#include <stdarg.h>
#include <stdio.h>
#include <stdlib.h>
#include <string.h>
#include <sys/mman.h>
#include <unistd.h>
#include "windower.h"

#define HELPERS 16

static struct helper {
    struct windower_memory *memory;
    char *queue;
    size_t queued;
    int text;
} helpers[HELPERS];

static struct helper *find(int handle)
{
    if (handle < 1 || handle > HELPERS || !helpers[handle - 1].memory)
        return NULL;
    return &helpers[handle - 1];
}

static int create(const char *name, int text)
{
    char path[256];
    int fd, i;
    void *memory;

    for (i = 0; i < HELPERS && helpers[i].memory; i++)
        ;
    if (i == HELPERS)
        return 0;
    snprintf(path, sizeof path, "/%s", name);
    fd = shm_open(path, O_RDWR | O_CREAT, 0666);
    if (fd < 0)
        return 0;
    memory = ftruncate(fd, WINDOWER_SIZE) ? MAP_FAILED
        : mmap(NULL, WINDOWER_SIZE, PROT_READ | PROT_WRITE, MAP_SHARED, fd, 0);
    close(fd);
    if (memory == MAP_FAILED)
        return 0;
    helpers[i].memory = memory;
    helpers[i].text = text;
    return i + 1;
}

int CreateKeyboardHelper(const char *name) { return create(name, 0); }
int CreateTextHelper(const char *name) { return create(name, 1); }

/* Frees the helper that the handle names, when it is of the kind that the caller deletes. */
static void delete(int handle, int text)
{
    struct helper *helper = find(handle);

    if (!helper || helper->text != text)
        return;
    munmap(helper->memory, WINDOWER_SIZE);
    free(helper->queue);
    memset(helper, 0, sizeof *helper);
}

void DeleteKeyboardHelper(int handle) { delete(handle, 0); }
void DeleteTextHelper(int handle) { delete(handle, 1); }

static void append(struct windower_memory *memory, const char *data, size_t length)
{
    if (length > sizeof memory->data - memory->used)
        return;
    memcpy(memory->data + memory->used, data, length);
    memory->used += length;
}

void CKHSendString(int handle, const char *text)
{
    struct helper *helper = find(handle);

    if (helper)
        append(helper->memory, text, strlen(text) + 1);
}

static void queue(int handle, const char *format, ...)
{
    struct helper *helper = find(handle);
    va_list args;
    int length;
    char *grown;

    if (!helper)
        return;
    va_start(args, format);
    length = vsnprintf(NULL, 0, format, args);
    va_end(args);
    grown = realloc(helper->queue, helper->queued + length + 1);
    if (!grown)
        return;
    va_start(args, format);
    vsnprintf(grown + helper->queued, length + 1, format, args);
    va_end(args);
    helper->queue = grown;
    helper->queued += length + 1;
}

void CTHCreateTextObject(int handle, const char *name) { queue(handle, "create %s", name); }
void CTHDeleteTextObject(int handle, const char *name) { queue(handle, "delete %s", name); }
void CTHSetText(int handle, const char *name, const char *text) { queue(handle, "text %s %s", name, text); }

void CTHSetColor(int handle, const char *name, unsigned char alpha, unsigned char red,
                 unsigned char green, unsigned char blue)
{
    queue(handle, "color %s %u %u %u %u", name, alpha, red, green, blue);
}

void CTHSetLocation(int handle, const char *name, int x, int y) { queue(handle, "location %s %d %d", name, x, y); }
void CTHSetVisibility(int handle, const char *name, int visible) { queue(handle, "visible %s %d", name, visible != 0); }

void CTHFlushCommands(int handle)
{
    struct helper *helper = find(handle);

    if (!helper || !helper->queued)
        return;
    append(helper->memory, helper->queue, helper->queued);
    helper->queued = 0;
}
