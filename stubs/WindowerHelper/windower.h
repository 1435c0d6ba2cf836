/* Stand-in for the helper library's shared memories, used by the stub library and the stub host.
 * Each memory is a POSIX shared memory object of WINDOWER_SIZE bytes, named "/" + the helper's name:
 *   unsigned int used;   bytes of data written so far
 *   char data[];         records, each ended by a NUL byte, appended in order
 * Keyboard memory: each record is one string, as sent.
 * Text memory: each record is one command, "op name" then its arguments, separated by single spaces:
 *   create NAME | delete NAME | text NAME TEXT... | color NAME A R G B | location NAME X Y | visible NAME 0|1 */
#define WINDOWER_SIZE 65536

struct windower_memory {
    unsigned int used;
    char data[WINDOWER_SIZE - sizeof(unsigned int)];
};
