/* Stand-in for msi.dll's MsiEnumRelatedProducts (Windows Installer) on Linux, reached through a Mono dllmap.
   No Windows Installer products are registered on this machine, so a valid upgrade code has no related
   products (ERROR_NO_MORE_ITEMS); a malformed one is refused as Windows Installer does. */
#include <ctype.h>
#include <stddef.h>

#define ERROR_INVALID_PARAMETER 87
#define ERROR_NO_MORE_ITEMS 259

/* "{XXXXXXXX-XXXX-XXXX-XXXX-XXXXXXXXXXXX}" */
static int valid_guid(const void *s, int wide) {
    int i;
    for (i = 0; i < 39; i++) {
        int c = wide ? ((const unsigned short *)s)[i] : ((const unsigned char *)s)[i];
        if (i == 38) return c == 0;
        if (i == 0) { if (c != '{') return 0; }
        else if (i == 37) { if (c != '}') return 0; }
        else if (i == 9 || i == 14 || i == 19 || i == 24) { if (c != '-') return 0; }
        else if (c > 127 || !isxdigit(c)) return 0;
    }
    return 0;
}

static unsigned enum_related(const void *upgradeCode, unsigned reserved, void *buf, int wide) {
    if (!upgradeCode || reserved != 0 || !buf || !valid_guid(upgradeCode, wide)) return ERROR_INVALID_PARAMETER;
    return ERROR_NO_MORE_ITEMS;
}

unsigned MsiEnumRelatedProductsA(const char *upgradeCode, unsigned reserved, unsigned index, char *productBuf) {
    (void)index;
    return enum_related(upgradeCode, reserved, productBuf, 0);
}

unsigned MsiEnumRelatedProductsW(const unsigned short *upgradeCode, unsigned reserved, unsigned index, unsigned short *productBuf) {
    (void)index;
    return enum_related(upgradeCode, reserved, productBuf, 1);
}

unsigned MsiEnumRelatedProducts(const char *upgradeCode, unsigned reserved, unsigned index, char *productBuf) {
    return MsiEnumRelatedProductsA(upgradeCode, reserved, index, productBuf);
}
