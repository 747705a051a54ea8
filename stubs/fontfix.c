/* Stand-in fix for this machine's Mono, not part of the program: a preload (LD_PRELOAD)
 * for libgdiplus 6.1 with Pango 1.50. libgdiplus gives each PrivateFontCollection its own
 * FcConfig and Pango font map, and sets the config on the map before the font file is added;
 * Pango has by then cached the collection's empty font list, so every Font made from it
 * throws FontFamilyNotFound when it is measured. After each file is added, this sets that
 * config's map to NULL and back, which makes Pango read the font list again.
 * libgdiplus also frees a collection, with its config and map, when the collection is
 * finalized, while the Fonts made from it (on the forms' labels) still draw with it; so Mono's
 * look-up of GdipDeletePrivateFontCollection is answered with a function that keeps it.
 * Built by stubs/start (which the tests run through): gcc -shared -fPIC -o fontfix.so fontfix.c -ldl */
#define _GNU_SOURCE
#include <dlfcn.h>
#include <stdlib.h>
#include <string.h>

typedef struct _FcConfig FcConfig;
typedef struct _PangoFcFontMap PangoFcFontMap;
typedef int FcBool;

struct pair { PangoFcFontMap *map; FcConfig *config; struct pair *next; };
static struct pair *pairs;

static void real_set_config(PangoFcFontMap *map, FcConfig *config)
{
    static void (*real)(PangoFcFontMap *, FcConfig *);
    if (!real)
        real = (void (*)(PangoFcFontMap *, FcConfig *))dlsym(RTLD_NEXT, "pango_fc_font_map_set_config");
    real(map, config);
}

void pango_fc_font_map_set_config(PangoFcFontMap *map, FcConfig *config)
{
    struct pair *p;
    for (p = pairs; p && p->map != map; p = p->next)
        ;
    if (!p) {
        p = calloc(1, sizeof *p);
        p->map = map;
        p->next = pairs;
        pairs = p;
    }
    p->config = config;
    real_set_config(map, config);
}

FcBool FcConfigAppFontAddFile(FcConfig *config, const unsigned char *file)
{
    static FcBool (*real)(FcConfig *, const unsigned char *);
    struct pair *p;
    FcBool added;
    if (!real)
        real = (FcBool (*)(FcConfig *, const unsigned char *))dlsym(RTLD_NEXT, "FcConfigAppFontAddFile");
    added = real(config, file);
    for (p = pairs; p; p = p->next)
        if (p->config == config) {
            real_set_config(p->map, NULL);
            real_set_config(p->map, config);
        }
    return added;
}

static int keep_collection(void *collection)
{
    (void)collection;
    return 0; /* Ok */
}

void *dlsym(void *handle, const char *name)
{
    static void *(*real)(void *, const char *);
    if (!real)
        real = (void *(*)(void *, const char *))dlvsym(RTLD_NEXT, "dlsym", "GLIBC_2.2.5");
    if (strcmp(name, "GdipDeletePrivateFontCollection") == 0)
        return (void *)keep_collection;
    return real(handle, name);
}
