/* Stand-in for the Windows print spooler (winspool.drv) and the Braille embosser behind it.
 * Only the entry points that PrintBraille's RawPrinterHelper declares. Every byte a document
 * sends is appended, unchanged, to the file named by EMBOSSER_OUTPUT (default: embosser.out
 * in the working directory). Build: gcc -shared -fPIC -o libwinspool.drv.so winspool.c */
#include <stdio.h>
#include <stdlib.h>

static int handle = 1;

int OpenPrinterA(const char *name, void **printer, void *defaults)
{
    (void)name; (void)defaults;
    *printer = &handle;
    return 1;
}

int ClosePrinter(void *printer) { (void)printer; return 1; }

int StartDocPrinterA(void *printer, int level, void *docinfo)
{
    (void)printer; (void)level; (void)docinfo;
    return 1;
}

int EndDocPrinter(void *printer) { (void)printer; return 1; }
int StartPagePrinter(void *printer) { (void)printer; return 1; }
int EndPagePrinter(void *printer) { (void)printer; return 1; }

int WritePrinter(void *printer, const void *bytes, int count, int *written)
{
    const char *path = getenv("EMBOSSER_OUTPUT");
    FILE *out = fopen(path && *path ? path : "embosser.out", "ab");
    (void)printer;
    *written = 0;
    if (!out)
        return 0;
    *written = (int)fwrite(bytes, 1, (size_t)count, out);
    fclose(out);
    return *written == count;
}
