/* Stand-in for the WtHDAclient library, the Windows DLL through which Module1 talks to OPC HDA
   servers; that DLL is not to be had here. It serves the servers and items listed in the text file
   that the environment variable WTHDACLIENT_DATA names: a "[server name]" line starts a server and
   each following line names one of its items. Only the members that the program calls are here.
   Mono maps Module1's decorated aliases (_ConnectHDA@8 ...) to these names through src/App.config.
   ReadHDAItemValues (DateForm's O.K.) is not here: Mono on Linux cannot marshal its SafeArray and
   ByRef Date arguments, so no stand-in can receive that call. */
#include <stdio.h>
#include <stdlib.h>
#include <string.h>

#define NAME_SIZE 256
#define MAX_SERVERS 32
#define MAX_ITEMS 512
#define MAX_HANDLES 64
#define BAD_ARGUMENT ((int)0x80070057) /* E_INVALIDARG */

static char servers[MAX_SERVERS][NAME_SIZE];
static int nservers;
static char items[MAX_ITEMS][NAME_SIZE];
static int item_server[MAX_ITEMS];
static int nitems;
/* Handles are indexes from 1: a connection's server + 1, an item handle's connection; 0 is free. */
static int connection_server[MAX_HANDLES];
static int item_connection[MAX_HANDLES];

int WtHDAClientCoInit(void)
{
    const char *path = getenv("WTHDACLIENT_DATA");
    char line[NAME_SIZE];
    FILE *file;

    nservers = nitems = 0;
    if (!path || !(file = fopen(path, "r")))
        return -1;
    while (fgets(line, sizeof line, file)) {
        line[strcspn(line, "\r\n")] = 0;
        if (line[0] == '[' && nservers < MAX_SERVERS) {
            line[strcspn(line, "]")] = 0;
            strcpy(servers[nservers++], line + 1);
        } else if (line[0] && nservers && nitems < MAX_ITEMS) {
            strcpy(items[nitems], line);
            item_server[nitems++] = nservers - 1;
        }
    }
    fclose(file);
    return 0;
}

/* Copies name NUL-terminated into the caller's buffer of size bytes, zeroing the rest. */
static int copy_name(const char *name, char *buffer, int size)
{
    if (size < 1)
        return BAD_ARGUMENT;
    strncpy(buffer, name, size - 1);
    buffer[size - 1] = 0;
    return 0;
}

static int is_connection(int hConnect)
{
    return hConnect > 0 && hConnect < MAX_HANDLES && connection_server[hConnect];
}

/* The servers of this machine: the data file's. */
int NumberOfHDAServers(const char *machine_name)
{
    return nservers;
}

int GetHDAServerName(int index, char *buffer, int size)
{
    if (index < 0 || index >= nservers)
        return BAD_ARGUMENT;
    return copy_name(servers[index], buffer, size);
}

int ConnectHDA(const char *machine_name, const char *server_name)
{
    int server = 0, handle = 1;

    while (server < nservers && strcmp(servers[server], server_name))
        server++;
    while (handle < MAX_HANDLES && connection_server[handle])
        handle++;
    if (server == nservers || handle == MAX_HANDLES)
        return -1;
    connection_server[handle] = server + 1;
    return handle;
}

int DisconnectHDA(int hConnect)
{
    int handle;

    if (!is_connection(hConnect))
        return BAD_ARGUMENT;
    for (handle = 1; handle < MAX_HANDLES; handle++)
        if (item_connection[handle] == hConnect)
            item_connection[handle] = 0;
    connection_server[hConnect] = 0;
    return 0;
}

/* The place in items[] of the connection's server's item at index, or of its item called name
   where name is given; -1 where there is none. */
static int find_item(int hConnect, int index, const char *name)
{
    int item;

    if (!is_connection(hConnect))
        return -1;
    for (item = 0; item < nitems; item++)
        if (item_server[item] == connection_server[hConnect] - 1
            && (name ? !strcmp(items[item], name) : index-- == 0))
            return item;
    return -1;
}

int NumberOfHDAItems(int hConnect)
{
    int count = 0;

    while (find_item(hConnect, count, NULL) >= 0)
        count++;
    return count;
}

int GetHDAItemName(int hConnect, int index, char *buffer, int size)
{
    int item = find_item(hConnect, index, NULL);

    return item < 0 ? BAD_ARGUMENT : copy_name(items[item], buffer, size);
}

int GetHDAItemHandle(int hConnect, const char *item_name, int client_handle)
{
    int handle = 1;

    while (handle < MAX_HANDLES && item_connection[handle])
        handle++;
    if (find_item(hConnect, 0, item_name) < 0 || handle == MAX_HANDLES)
        return -1;
    item_connection[handle] = hConnect;
    return handle;
}

int ReleaseHDAItemHandle(int hConnect, int hItem)
{
    if (!is_connection(hConnect) || hItem < 1 || hItem >= MAX_HANDLES
        || item_connection[hItem] != hConnect)
        return BAD_ARGUMENT;
    item_connection[hItem] = 0;
    return 0;
}
