/*
 * Stand-in for OemToCharA of user32.dll, a Windows DLL that cannot be had here. The build
 * compiles it, where it is not on Windows, into the output folder as libuser32.so, where Mono
 * finds it for the Declare of OemToChar in Modul.vb.
 *
 * The old .TM files hold text in code page 850. The program reads them as Windows-1252, so each
 * character it hands over stands for one byte of the file: that byte is read in code page 850 and
 * given back as Windows-1252.
 *
 * Mono hands a Declare's strings over as UTF-8 and reads both buffers back as UTF-8, each with as
 * many bytes as the string has characters. One character must then take one byte, which only
 * ASCII does: letters with accents come out without them (é gives e, Ç gives C), ° gives o (the
 * form the program also reads as a birth mark), and other characters beyond ASCII give ?. The
 * result is written to the destination and, as when both are the same buffer, to the source.
 */
#include <string.h>

/* Code page 850, bytes 0x80 to 0xFF, in Unicode. */
static const unsigned short cp850[128] = {
    0xC7, 0xFC, 0xE9, 0xE2, 0xE4, 0xE0, 0xE5, 0xE7, 0xEA, 0xEB, 0xE8, 0xEF, 0xEE, 0xEC, 0xC4, 0xC5,
    0xC9, 0xE6, 0xC6, 0xF4, 0xF6, 0xF2, 0xFB, 0xF9, 0xFF, 0xD6, 0xDC, 0xF8, 0xA3, 0xD8, 0xD7, 0x192,
    0xE1, 0xED, 0xF3, 0xFA, 0xF1, 0xD1, 0xAA, 0xBA, 0xBF, 0xAE, 0xAC, 0xBD, 0xBC, 0xA1, 0xAB, 0xBB,
    0x2591, 0x2592, 0x2593, 0x2502, 0x2524, 0xC1, 0xC2, 0xC0, 0xA9, 0x2563, 0x2551, 0x2557, 0x255D, 0xA2, 0xA5, 0x2510,
    0x2514, 0x2534, 0x252C, 0x251C, 0x2500, 0x253C, 0xE3, 0xC3, 0x255A, 0x2554, 0x2569, 0x2566, 0x2560, 0x2550, 0x256C, 0xA4,
    0xF0, 0xD0, 0xCA, 0xCB, 0xC8, 0x131, 0xCD, 0xCE, 0xCF, 0x2518, 0x250C, 0x2588, 0x2584, 0xA6, 0xCC, 0x2580,
    0xD3, 0xDF, 0xD4, 0xD2, 0xF5, 0xD5, 0xB5, 0xFE, 0xDE, 0xDA, 0xDB, 0xD9, 0xFD, 0xDD, 0xAF, 0xB4,
    0xAD, 0xB1, 0x2017, 0xBE, 0xB6, 0xA7, 0xF7, 0xB8, 0xB0, 0xA8, 0xB7, 0xB9, 0xB3, 0xB2, 0x25A0, 0xA0};

/* Windows-1252, bytes 0x80 to 0x9F, in Unicode; the five it leaves out stand for themselves. */
static const unsigned short cp1252[32] = {
    0x20AC, 0x81, 0x201A, 0x192, 0x201E, 0x2026, 0x2020, 0x2021, 0x2C6, 0x2030, 0x160, 0x2039, 0x152, 0x8D, 0x17D, 0x8F,
    0x90, 0x2018, 0x2019, 0x201C, 0x201D, 0x2022, 0x2013, 0x2014, 0x2DC, 0x2122, 0x161, 0x203A, 0x153, 0x9D, 0x17E, 0x178};

/* The letters U+00C0 to U+00FF without their accents. */
static const char latin[] = "AAAAAAACEEEEIIIIDNOOOOOxOUUUUYPsaaaaaaaceeeeiiiidnooooo/ouuuuypy";

/* The byte of the file that a character of the program's text stands for. */
static unsigned octet(unsigned u)
{
    int i;
    if (u < 0x80 || (u >= 0xA0 && u <= 0xFF))
        return u;
    for (i = 0; i < 32; i++)
        if (cp1252[i] == u)
            return 0x80 + i;
    return '?';
}

/* A Windows-1252 character in the one byte that it may take. */
static char ascii(unsigned u)
{
    if (u < 0x80)
        return (char)u;
    if (u >= 0xC0 && u <= 0xFF)
        return latin[u - 0xC0];
    switch (u) {
    case 0xB0: case 0xBA: return 'o';
    case 0xAA: return 'a';
    case 0x192: return 'f';
    case 0x131: return 'i';
    case 0xA0: return ' ';
    case 0xAD: return '-';
    case 0xAB: case 0xBB: return '"';
    case 0xB4: return '\'';
    case 0xB7: return '.';
    case 0xB9: return '1';
    case 0xB2: return '2';
    case 0xB3: return '3';
    default: return '?';
    }
}

int OemToCharA(char *lpszSrc, char *lpszDst)
{
    const unsigned char *s = (const unsigned char *)lpszSrc;
    size_t k = 0;
    while (*s) {
        unsigned u = *s++, b;
        if (u >= 0xE0 && s[0] && s[1]) {
            u = ((u & 0x0F) << 12) | ((s[0] & 0x3F) << 6) | (s[1] & 0x3F);
            s += 2;
        } else if (u >= 0xC0 && s[0]) {
            u = ((u & 0x1F) << 6) | (s[0] & 0x3F);
            s += 1;
        }
        b = octet(u);
        lpszDst[k++] = ascii(b < 0x80 ? b : cp850[b - 0x80]);
    }
    lpszDst[k] = 0;
    memcpy(lpszSrc, lpszDst, k + 1);
    return 1;
}
