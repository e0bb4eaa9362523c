/* Stand-in for acoj_system.dll, the program's native helper for the Windows mixer and power
   settings. It keeps the volume, the mute and the idle-sleep state, prints each call to standard
   error, and keeps the wake-password flag in ~/.acoj_wake_password and the time the computer is
   to wake (seconds since 1970) in ~/.acoj_wake_timer. */
#include <errno.h>
#include <stdio.h>
#include <stdlib.h>
#include <time.h>

static int volume, muted, idle_sleep_prevented;

static void flag_path(char *path, size_t size, const char *name)
{
    const char *home = getenv("HOME");
    snprintf(path, size, "%s/%s", home ? home : ".", name);
}

void setvolume(int new_volume) { volume = new_volume; fprintf(stderr, "volume %d\n", volume); }
void set_volume_vista(int new_volume) { setvolume(new_volume); }
void setmute(unsigned char mute) { muted = mute; fprintf(stderr, "mute %d\n", muted); }
void set_mute_vista(unsigned char mute) { setmute(mute); }
void turn_off_monitor(void) { fprintf(stderr, "monitor off\n"); }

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
    flag_path(path, sizeof path, ".acoj_wake_password");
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
    flag_path(path, sizeof path, ".acoj_wake_password");
    if (!(f = fopen(path, "r")))
        return -1;
    if (fscanf(f, "%d", &required) != 1)
        required = -1;
    fclose(f);
    return required;
}

/* The computer wakes seconds from now; 0 cancels the wake. 0 on failure. */
int set_wake_timer(int seconds)
{
    char path[4096];
    FILE *f;
    flag_path(path, sizeof path, ".acoj_wake_timer");
    if (seconds == 0) {
        if (remove(path) != 0 && errno != ENOENT)
            return 0;
    } else {
        if (!(f = fopen(path, "w")))
            return 0;
        fprintf(f, "%ld\n", (long)time(NULL) + seconds);
        fclose(f);
    }
    fprintf(stderr, "wake timer %d\n", seconds);
    return 1;
}
