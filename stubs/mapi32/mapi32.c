/* Stand-in for MAPI32.DLL (Simple MAPI) under Mono: a plain replacement of the user's mail program.
 * MAPISendMail takes the message as the program hands it and writes subject, attachment paths and
 * body to the file named by $MAPI32_MAILFILE (default /tmp/mapi32-mail.txt), replacing the last one,
 * and answers 0 (SUCCESS_SUCCESS); if that file cannot be written it answers 2 (MAPI_E_FAILURE).
 * Built with cc into the program's output as libmapi32.so and mapped by <dllmap> in app.config. */
#include <stdint.h>
#include <stdio.h>
#include <stdlib.h>

/* Windows layouts: ULONG and FLAGS are 32 bits there, LHANDLE and ULONG_PTR pointer-sized. */
typedef struct {
    uint32_t ulReserved;
    uint32_t flFlags;
    uint32_t nPosition;
    char *lpszPathName;
    char *lpszFileName;
    void *lpFileType;
} MapiFileDesc;

typedef struct {
    uint32_t ulReserved;
    char *lpszSubject;
    char *lpszNoteText;
    char *lpszMessageType;
    char *lpszDateReceived;
    char *lpszConversationID;
    uint32_t flFlags;
    void *lpOriginator;
    uint32_t nRecipCount;
    void *lpRecips;
    uint32_t nFileCount;
    MapiFileDesc *lpFiles;
} MapiMessage;

uint32_t MAPISendMail(uintptr_t lhSession, uintptr_t ulUIParam, MapiMessage *lpMessage, uint32_t flFlags, uint32_t ulReserved)
{
    const char *name = getenv("MAPI32_MAILFILE");
    FILE *f;
    uint32_t i;
    (void)lhSession; (void)ulUIParam; (void)flFlags; (void)ulReserved;
    if (name == NULL || *name == '\0')
        name = "/tmp/mapi32-mail.txt";
    f = fopen(name, "w");
    if (f == NULL)
        return 2;
    fprintf(f, "Subject: %s\n", lpMessage->lpszSubject ? lpMessage->lpszSubject : "");
    for (i = 0; i < lpMessage->nFileCount; i++)
        fprintf(f, "Attachment: %s\n", lpMessage->lpFiles[i].lpszPathName ? lpMessage->lpFiles[i].lpszPathName : "");
    fprintf(f, "\n%s\n", lpMessage->lpszNoteText ? lpMessage->lpszNoteText : "");
    return fclose(f) == 0 ? 0 : 2;
}
