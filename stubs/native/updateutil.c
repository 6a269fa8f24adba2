/* Stand-in for UpdateUtil.dll (_RegisterDLLServer@4, _UnregisterDLLServer@4, mapped by name through <dllentry>):
   Linux keeps no COM registry, so there is nothing to register; the result says whether the file is there
   (0 = done, 2 = file not found). */
#include <stdlib.h>
#include <string.h>
#include <unistd.h>

static int present(const char *dll)
{ char *p = strdup(dll ? dll : ""); for (char *c = p; *c; c++) if (*c == '\\') *c = '/';
  int r = access(p, R_OK) ? 2 : 0; free(p); return r; }
int RegisterDLLServer(const char *dll) { return present(dll); }
int UnregisterDLLServer(const char *dll) { return present(dll); }
