/* Stand-in for wPDFControl02.DLL, the native PDF engine behind wPDF (PDFControl).
 * It exports the WPDF_* calls that PDFControl makes and writes a valid PDF with one empty page
 * per WPDF_StartPageEx/WPDF_EndPage, at the file name given to WPDF_BeginDoc (or through the
 * OnStreamWrite callback when UseStream is set). The page content reaches the real engine as a
 * GDI metafile; under Mono libgdiplus records none, so WPDF_DrawMetafileEx draws nothing here.
 * No licence key is checked or needed. */
#include <stdio.h>
#include <stdlib.h>
#include <string.h>
#include <stdarg.h>

typedef void (*wpdf_callback)(int env, int number, char *buffer, int bufsize);

#define MAXENV 16
typedef struct {
	int used, usestream, open;
	char *file, *author, *title, *subject;
	int npages, cap;
	int *pages;            /* je Seite: Breite, Höhe, Drehung */
	wpdf_callback cb[7];
} wpdf_env;

static wpdf_env envs[MAXENV + 1];

static wpdf_env *get(int env) { return (env > 0 && env <= MAXENV && envs[env].used) ? &envs[env] : NULL; }
static void setstr(char **p, const char *s) { free(*p); *p = s ? strdup(s) : NULL; }

int WPDF_SetLicenseKey(unsigned int number, const char *name, const char *code) { return 1; }

int WPDF_Initialize(void)
{
	for (int i = 1; i <= MAXENV; i++)
		if (!envs[i].used) { memset(&envs[i], 0, sizeof(wpdf_env)); envs[i].used = 1; return i; }
	return 0;
}

void WPDF_Finalize(int env)
{
	wpdf_env *e = get(env);
	if (!e) return;
	free(e->file); free(e->author); free(e->title); free(e->subject); free(e->pages);
	memset(e, 0, sizeof(wpdf_env));
}

void WPDF_SetCallback(int env, int id, wpdf_callback f) { wpdf_env *e = get(env); if (e && id > 0 && id < 7) e->cb[id] = f; }
void WPDF_SetIProp(int env, int id, int value) { }

void WPDF_SetSProp(int env, int id, const char *value)
{
	wpdf_env *e = get(env);
	if (!e) return;
	if (id == 1) setstr(&e->author, value);
	else if (id == 5) setstr(&e->title, value);
	else if (id == 6) setstr(&e->subject, value);
}

int WPDF_BeginDoc(int env, const char *filename, int usestream)
{
	wpdf_env *e = get(env);
	if (!e || e->open || (!usestream && (!filename || !*filename))) return 0;
	setstr(&e->file, filename);
	for (char *p = e->file; p && *p; p++) if (*p == '\\') *p = '/';   /* Windows-Pfad */
	e->usestream = usestream; e->npages = 0; e->open = 1;
	if (usestream && e->cb[1]) e->cb[1](env, 0, e->file, (int)strlen(e->file));
	return 1;
}

void WPDF_StartPageEx(int env, int w, int h, int rotation)
{
	wpdf_env *e = get(env);
	if (!e || !e->open) return;
	if (e->npages == e->cap) { e->cap = e->cap ? e->cap * 2 : 8; e->pages = realloc(e->pages, e->cap * 3 * sizeof(int)); }
	e->pages[e->npages * 3] = w > 0 ? w : 595;
	e->pages[e->npages * 3 + 1] = h > 0 ? h : 842;
	e->pages[e->npages * 3 + 2] = rotation;
	e->npages++;
}

void WPDF_EndPage(int env) { }
void WPDF_DrawMetafileEx(int env, void *meta, int x, int y, int w, int h, int xres, int yres) { }

/* ---- PDF-Ausgabe ---- */
typedef struct { char *buf; size_t len, cap; } sbuf;

static void put(sbuf *b, const char *fmt, ...)
{
	va_list ap;
	for (;;) {
		va_start(ap, fmt);
		int n = vsnprintf(b->buf + b->len, b->cap - b->len, fmt, ap);
		va_end(ap);
		if (n >= 0 && b->len + n < b->cap) { b->len += n; return; }
		b->cap = (b->cap + n + 1) * 2; b->buf = realloc(b->buf, b->cap);
	}
}

static void putstr(sbuf *b, const char *key, const char *s)
{
	if (!s || !*s) return;
	put(b, " /%s (", key);
	for (; *s; s++) put(b, (*s == '(' || *s == ')' || *s == '\\') ? "\\%c" : "%c", *s);
	put(b, ")");
}

void WPDF_EndDoc(int env)
{
	wpdf_env *e = get(env);
	if (!e || !e->open) return;
	e->open = 0;
	int n = e->npages, nobj = n + 3;          /* 1 Catalog, 2 Pages, 3 Info, 4.. Seiten */
	long *off = calloc(nobj + 1, sizeof(long));
	sbuf b = { malloc(1024), 0, 1024 };
	put(&b, "%%PDF-1.4\n");
	off[1] = b.len; put(&b, "1 0 obj\n<< /Type /Catalog /Pages 2 0 R >>\nendobj\n");
	off[2] = b.len; put(&b, "2 0 obj\n<< /Type /Pages /Count %d /Kids [", n);
	for (int i = 0; i < n; i++) put(&b, " %d 0 R", i + 4);
	put(&b, " ] >>\nendobj\n");
	off[3] = b.len; put(&b, "3 0 obj\n<< /Producer (wPDF stand-in)");
	putstr(&b, "Author", e->author); putstr(&b, "Title", e->title); putstr(&b, "Subject", e->subject);
	put(&b, " >>\nendobj\n");
	for (int i = 0; i < n; i++) {
		off[i + 4] = b.len;
		put(&b, "%d 0 obj\n<< /Type /Page /Parent 2 0 R /MediaBox [0 0 %d %d] /Rotate %d >>\nendobj\n",
			i + 4, e->pages[i * 3], e->pages[i * 3 + 1], e->pages[i * 3 + 2]);
	}
	long xref = b.len;
	put(&b, "xref\n0 %d\n0000000000 65535 f \n", nobj + 1);
	for (int i = 1; i <= nobj; i++) put(&b, "%010ld 00000 n \n", off[i]);
	put(&b, "trailer\n<< /Size %d /Root 1 0 R /Info 3 0 R >>\nstartxref\n%ld\n%%EOF\n", nobj + 1, xref);
	if (e->usestream) {
		if (e->cb[2]) e->cb[2](env, 0, b.buf, (int)b.len);
		if (e->cb[3]) e->cb[3](env, 0, e->file, (int)strlen(e->file));
	} else {
		FILE *f = fopen(e->file, "wb");
		if (f) { fwrite(b.buf, 1, b.len, f); fclose(f); }
		else if (e->cb[4]) e->cb[4](env, 1, e->file, (int)strlen(e->file));
	}
	free(b.buf); free(off);
}
