/* Stand-in for the Windows kernel32.dll, as libkernel32.so for Mono: the global atom table
 * behind GlobalAddAtomA and GlobalDeleteAtom, which FormSetting uses for its hotkey IDs. */
#include <string.h>
#include <strings.h>

#define MAXINTATOM 0xC000
#define ATOM_COUNT 0x3FFF

static char names[ATOM_COUNT][256];
static int references[ATOM_COUNT];

/* Returns the atom of the string (0xC000 and up), adding one reference; 0 on failure. */
unsigned short GlobalAddAtomA(const char *lpString)
{
    int i, free_slot = -1;

    if (lpString == NULL || lpString[0] == '\0' || strlen(lpString) > 255)
        return 0;
    for (i = 0; i < ATOM_COUNT; i++) {
        if (references[i] > 0 && strcasecmp(names[i], lpString) == 0) {
            references[i]++;
            return (unsigned short)(MAXINTATOM + i);
        }
        if (references[i] == 0 && free_slot < 0)
            free_slot = i;
    }
    if (free_slot < 0)
        return 0;
    strcpy(names[free_slot], lpString);
    references[free_slot] = 1;
    return (unsigned short)(MAXINTATOM + free_slot);
}

/* Drops one reference and frees the atom at none. Returns 0 on success, else the atom. */
unsigned short GlobalDeleteAtom(unsigned short nAtom)
{
    if (nAtom < MAXINTATOM)
        return 0;
    if (nAtom - MAXINTATOM >= ATOM_COUNT || references[nAtom - MAXINTATOM] == 0)
        return nAtom;
    references[nAtom - MAXINTATOM]--;
    return 0;
}
