/* Stand-in for the host program: reads the helpers' shared memories (windower.h), replays the
 * text commands and prints what the host would now show, then each string the keyboard received.
 * Usage: windower [text-memory [keyboard-memory]] */
#include <fcntl.h>
#include <stdio.h>
#include <string.h>
#include <sys/mman.h>
#include <unistd.h>
#include "windower.h"

#define OBJECTS 64

static struct object {
    char name[64];
    const char *text;
    unsigned alpha, red, green, blue;
    int x, y, visible, shown;
} objects[OBJECTS];

/* Prints the memory's name and hands each of its records to each(); the memory stays mapped. */
static void read_memory(const char *name, void (*each)(const char *))
{
    char path[256];
    int fd;
    const struct windower_memory *memory;
    const char *record;

    snprintf(path, sizeof path, "/%s", name);
    fd = shm_open(path, O_RDONLY, 0);
    if (fd < 0) {
        printf("%s: none\n", name);
        return;
    }
    memory = mmap(NULL, WINDOWER_SIZE, PROT_READ, MAP_SHARED, fd, 0);
    close(fd);
    printf("%s:\n", name);
    if (memory == MAP_FAILED)
        return;
    for (record = memory->data; record < memory->data + memory->used; record += strlen(record) + 1)
        each(record);
}

static struct object *find(const char *name)
{
    for (int i = 0; i < OBJECTS; i++)
        if (objects[i].shown && !strcmp(objects[i].name, name))
            return &objects[i];
    return NULL;
}

static void replay(const char *command)
{
    char op[16], name[64];
    int rest = 0;
    struct object *object;

    if (sscanf(command, "%15s %63s %n", op, name, &rest) < 2)
        return;
    object = find(name);
    if (!strcmp(op, "create") && !object) {
        for (object = objects; object < objects + OBJECTS && object->shown; object++)
            ;
        if (object < objects + OBJECTS) {
            memset(object, 0, sizeof *object);
            strcpy(object->name, name);
            object->text = "";
            object->shown = 1;
        }
    } else if (!object) {
        return;
    } else if (!strcmp(op, "delete")) {
        object->shown = 0;
    } else if (!strcmp(op, "text")) {
        object->text = command + rest;
    } else if (!strcmp(op, "color")) {
        sscanf(command + rest, "%u %u %u %u", &object->alpha, &object->red, &object->green, &object->blue);
    } else if (!strcmp(op, "location")) {
        sscanf(command + rest, "%d %d", &object->x, &object->y);
    } else if (!strcmp(op, "visible")) {
        sscanf(command + rest, "%d", &object->visible);
    }
}

static void print_string(const char *text)
{
    printf("  %s\n", text);
}

int main(int argc, char **argv)
{
    read_memory(argc > 1 ? argv[1] : "WindowerMMFTextHandler", replay);
    for (int i = 0; i < OBJECTS; i++)
        if (objects[i].shown)
            printf("  %s \"%s\" colour %u,%u,%u,%u location %d,%d %s\n", objects[i].name, objects[i].text,
                   objects[i].alpha, objects[i].red, objects[i].green, objects[i].blue,
                   objects[i].x, objects[i].y, objects[i].visible ? "visible" : "hidden");
    read_memory(argc > 2 ? argv[2] : "WindowerMMFKeyboardHandler", print_string);
    return 0;
}
