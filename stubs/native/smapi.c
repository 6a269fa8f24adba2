/* Stand-in for SimpleMAPISender.dll (the mail client, not rebuilt): sending writes the message (message.txt with
   To, Subject and Body) and copies of its attachments into a new folder under the outbox: the folder that the
   environment variable CALRENEX_OUTBOX names, or else Outbox beside this library (the program's folder). */
#define _GNU_SOURCE
#include <dlfcn.h>
#include <stdio.h>
#include <stdlib.h>
#include <string.h>
#include <time.h>
#include <unistd.h>
#include <sys/stat.h>

typedef struct { char *to, *subject, *body, *error, **files; int nfiles, logged; } Sms;

static int fail(Sms *m, const char *text) { free(m->error); m->error = strdup(text); return 1; }
static char *unix_path(const char *s) { char *p = strdup(s ? s : ""); for (char *c = p; *c; c++) if (*c == '\\') *c = '/'; return p; }
static int set(Sms *m, char **field, const char *value) { free(*field); *field = strdup(value ? value : ""); return 0; }

void *smsInit(void) { return calloc(1, sizeof(Sms)); }
void smsDeinit(Sms *m) { if (!m) return; while (m->nfiles) free(m->files[--m->nfiles]); free(m->files); free(m->to); free(m->subject); free(m->body); free(m->error); free(m); }
int smsLogon(Sms *m, const char *profile, const char *password) { (void)profile; (void)password; m->logged = 1; return 0; }
int smsLogoff(Sms *m) { m->logged = 0; return 0; }
int smsSetTo(Sms *m, const char *to) { return set(m, &m->to, to); }
int smsSetSubject(Sms *m, const char *subject) { return set(m, &m->subject, subject); }
int smsSetBody(Sms *m, const char *body) { return set(m, &m->body, body); }
const char *smsGetTo(Sms *m) { return m->to; }
const char *smsGetSubject(Sms *m) { return m->subject; }
const char *smsGetBody(Sms *m) { return m->body; }
const char *smsLastError(Sms *m) { return m->error; }

unsigned char smsAttachFile(Sms *m, const char *file)
{ char *p = unix_path(file);
  if (access(p, R_OK)) { free(p); fail(m, "The file to attach cannot be read."); return 0; }
  m->files = realloc(m->files, (m->nfiles + 1) * sizeof *m->files); m->files[m->nfiles++] = p; return 1; }

unsigned char smsClearAttachments(Sms *m) { while (m->nfiles) free(m->files[--m->nfiles]); return 1; }

int smsSendMessage(Sms *m)
{ char dir[600], path[900], buf[8192]; const char *box = getenv("CALRENEX_OUTBOX"); Dl_info info; static int count; FILE *f, *in, *out; size_t n;
  if (!m->logged) return fail(m, "Not logged on to the mail system.");
  if (!m->to || !*m->to) return fail(m, "No recipient is set.");
  if (box && *box) snprintf(dir, 300, "%s", box);
  else { dladdr((void *)smsSendMessage, &info); snprintf(dir, 300, "%s", info.dli_fname); char *s = strrchr(dir, '/'); strcpy(s ? s + 1 : dir, "Outbox"); }
  mkdir(dir, 0777);
  snprintf(dir + strlen(dir), 200, "/%ld-%d-%d", (long)time(NULL), (int)getpid(), ++count);
  if (mkdir(dir, 0777)) return fail(m, "The outbox folder cannot be written.");
  snprintf(path, sizeof path, "%s/message.txt", dir);
  if (!(f = fopen(path, "w"))) return fail(m, "The message cannot be written.");
  fprintf(f, "To: %s\nSubject: %s\n", m->to, m->subject ? m->subject : "");
  for (int i = 0; i < m->nfiles; i++) fprintf(f, "Attachment: %s\n", strrchr(m->files[i], '/') ? strrchr(m->files[i], '/') + 1 : m->files[i]);
  fprintf(f, "\n%s\n", m->body ? m->body : ""); fclose(f);
  for (int i = 0; i < m->nfiles; i++) {
    const char *name = strrchr(m->files[i], '/') ? strrchr(m->files[i], '/') + 1 : m->files[i];
    snprintf(path, sizeof path, "%s/%s", dir, name);
    if (!(in = fopen(m->files[i], "rb")) || !(out = fopen(path, "wb"))) { if (in) fclose(in); return fail(m, "An attachment cannot be copied."); }
    while ((n = fread(buf, 1, sizeof buf, in))) fwrite(buf, 1, n, out);
    fclose(in); fclose(out); }
  return 0; }
