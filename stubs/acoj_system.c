/* Stand-in for acoj_system.dll, the program's native helper for the Windows mixer and power
   settings. It keeps the volume, the mute and the idle-sleep state, prints each call to standard
   error, and keeps the wake-password flag in ~/.acoj_wake_password. */
#include <stdio.h>
#include <stdlib.h>

static int volume, muted, idle_sleep_prevented;

static void flag_path(char *path, size_t size)
{
    const char *home = getenv("HOME");
    snprintf(path, size, "%s/.acoj_wake_password", home ? home : ".");
}

void setvolume(int new_volume) { volume = new_volume; fprintf(stderr, "volume %d\n", volume); }
void set_volume_vista(int new_volume) { setvolume(new_volume); }
void setmute(unsigned char mute) { muted = mute; fprintf(stderr, "mute %d\n", muted); }
void set_mute_vista(unsigned char mute) { setmute(mute); }

int prevent_idle_sleep(int prevent)
{
    idle_sleep_prevented = prevent;
    fprintf(stderr, "idle sleep prevented %d\n", idle_sleep_prevented);
    return 1;
}

int set_wakeup_password_required(int required)
{
    char path[4096];
    FILE *f;
    flag_path(path, sizeof path);
    if (!(f = fopen(path, "w")))
        return 0;
    fprintf(f, "%d\n", required ? 1 : 0);
    fclose(f);
    fprintf(stderr, "wake password %d\n", required ? 1 : 0);
    return 1;
}

/* 1 yes, 0 no, -1 when nothing was set yet. */
int requires_logon_from_hibernate(void)
{
    char path[4096];
    int required = -1;
    FILE *f;
    flag_path(path, sizeof path);
    if (!(f = fopen(path, "r")))
        return -1;
    if (fscanf(f, "%d", &required) != 1)
        required = -1;
    fclose(f);
    return required;
}
