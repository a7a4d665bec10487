/* Stand-in for QueryInformation32.dll, the Windows hardware-id library.
 * HearID32 returns this machine's id fields joined by "|": the machine id, then the host name.
 * A field that cannot be read is left empty. The string lives in a static buffer. */
#include <stdio.h>
#include <string.h>
#include <unistd.h>

static char result[512];

const char *HearID32(void)
{
    char machine_id[128] = "";
    char host[256] = "";
    FILE *f = fopen("/etc/machine-id", "r");
    if (f != NULL) {
        if (fgets(machine_id, sizeof machine_id, f) == NULL)
            machine_id[0] = '\0';
        fclose(f);
        machine_id[strcspn(machine_id, "\r\n")] = '\0';
    }
    if (gethostname(host, sizeof host - 1) != 0)
        host[0] = '\0';
    snprintf(result, sizeof result, "%s|%s", machine_id, host);
    return result;
}
