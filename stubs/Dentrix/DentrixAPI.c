/* Stand-in for the Dentrix API library (Dentrix.API.dll) of a Dentrix G6.2 or later install, which
   WelriNix's Connection class calls. Dentrix is a host program that can't be had here: ./run builds
   this file as libDentrix.API.so into the stand-in Dentrix folder, where Mono loads it in place of
   Dentrix.API.dll. It admits a program once the program has registered by name, and then hands it
   the ODBC connection string of the stand-in Dentrix database (its data source; the account comes
   from the stand-in's PGUSER). */
#include <stdio.h>

static char registered[256];

int DentrixApiRegister(const char *program)
{
    if (program == NULL || program[0] == '\0')
        return 1;
    snprintf(registered, sizeof registered, "%s", program);
    return 0;
}

int DentrixApiGetConnectionString(char *buffer, int size)
{
    if (registered[0] == '\0')
        return 2;
    return snprintf(buffer, size, "DSN=c-treeACE ODBC Driver") < size ? 0 : 3;
}
