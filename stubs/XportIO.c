/* Stand-in for XportIO.dll, the port I/O driver, and for the cash drawer on the port.
   Each port's byte is kept in hex in a file of the current directory named after the
   address ("port48C" for &H48C); a missing file reads as 0. Writing a byte with bit 0x04
   kicks the drawer open, which sets bit 0x40 in that port's byte. A person closes the
   drawer by writing a byte without 0x40 into the file, e.g. `echo 07 > port48C`.
   With XPORTIO_DOWN set in the environment, the driver fails to start: OnXportIO returns 0,
   and reads and writes then do nothing and return 0, as they do before OnXportIO. */
#include <stdio.h>
#include <stdlib.h>

static short started;

short OnXportIO(void)
{
    started = getenv("XPORTIO_DOWN") ? 0 : 1;
    return started;
}

short read_io_byte(int address, short *data)
{
    char name[16];
    unsigned int value = 0;
    FILE *file;

    if (!started)
        return 0;
    snprintf(name, sizeof name, "port%X", address);
    file = fopen(name, "r");
    if (file) {
        if (fscanf(file, "%x", &value) != 1)
            value = 0;
        fclose(file);
    }
    *data = (short)(value & 0xFF);
    return 1;
}

short write_io_byte(int address, short data)
{
    char name[16];
    short value;
    FILE *file;

    if (!started)
        return 0;
    if (!(data & 0x04))
        return 1;
    read_io_byte(address, &value);
    snprintf(name, sizeof name, "port%X", address);
    file = fopen(name, "w");
    if (!file)
        return 0;
    fprintf(file, "%02X\n", value | 0x40);
    fclose(file);
    return 1;
}
