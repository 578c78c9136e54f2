/* Stand-in for TUSBKDIO.DLL, the Windows driver of the 16-bit digital I/O USB unit, which this
 * machine lacks. Built with gcc into a shared object named TUSBKDIO.DLL so that the program's
 * Declare lines reach it. It simulates the units named in the text file that the environment
 * variable TUSBKDIO_UNITS points at, one line per attached unit: "ID PORT1 PORT2", the unit
 * number (0 to 15) and the levels (0 to 255) applied from outside to the pins of each port.
 * The file is read again on each call. Codes: 0 done, 2 driver not loaded, 6 unit not attached,
 * 8 bad unit number or port. */
#include <stdio.h>
#include <stdlib.h>

static int loaded;
static unsigned char dir[16][2], out[16][2];

/* Checks the call; on success fills pins with the unit's outside levels from the file. */
static short check(short id, int port, unsigned char pins[2])
{
    const char *name = getenv("TUSBKDIO_UNITS");
    FILE *f;
    int unit, p1, p2;
    short ret = 6;

    if (!loaded)
        return 2;
    if (id < 0 || id > 15 || port < 0 || port > 1)
        return 8;
    if (name == NULL || (f = fopen(name, "r")) == NULL)
        return 6;
    while (fscanf(f, "%d %d %d", &unit, &p1, &p2) == 3)
        if (unit == id) {
            pins[0] = (unsigned char)p1;
            pins[1] = (unsigned char)p2;
            ret = 0;
            break;
        }
    fclose(f);
    return ret;
}

/* Stores value as the port's direction or output byte. */
static short set(short id, unsigned char port, unsigned char table[16][2], unsigned char value)
{
    unsigned char pins[2];
    short ret = check(id, port, pins);
    if (ret == 0)
        table[id][port] = value;
    return ret;
}

/* Gives both ports' directions or output bytes. */
static short get(short id, unsigned char table[16][2], unsigned char *data1, unsigned char *data2)
{
    unsigned char pins[2];
    short ret = check(id, 0, pins);
    if (ret == 0) {
        *data1 = table[id][0];
        *data2 = table[id][1];
    }
    return ret;
}

void TUSBK16DIO_Load(void) { loaded = 1; }
void TUSBK16DIO_Unload(void) { loaded = 0; }

short TUSBK16DIO_Chk(short id)
{
    unsigned char pins[2];
    return check(id, 0, pins);
}

short TUSBK16DIO_Dir(short id, unsigned char port, unsigned char direction)
{
    return set(id, port, dir, direction);
}

short TUSBK16DIO_PortWrite(short id, unsigned char port, unsigned char data)
{
    return set(id, port, out, data);
}

short TUSBK16DIO_DirRead(short id, unsigned char *dir1, unsigned char *dir2)
{
    return get(id, dir, dir1, dir2);
}

short TUSBK16DIO_OutputRead(short id, unsigned char *data1, unsigned char *data2)
{
    return get(id, out, data1, data2);
}

short TUSBK16DIO_Read(short id, unsigned char *data1, unsigned char *data2)
{
    unsigned char pins[2];
    short ret = check(id, 0, pins);
    if (ret == 0) {
        *data1 = dir[id][0] ? out[id][0] : pins[0];
        *data2 = dir[id][1] ? out[id][1] : pins[1];
    }
    return ret;
}
