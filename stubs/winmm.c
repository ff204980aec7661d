/* Stand-in for the sound device behind winmm.dll's PlaySound, which Linux lacks. Mono finds this
 * library as libwinmm.so on LD_LIBRARY_PATH. With SND_MEMORY it writes the WAV image it is given
 * (its length from the RIFF header) to the file that WINMM_OUT names, else /tmp/playsound.wav.
 * SND_PURGE or a null sound stops the sound, which here leaves nothing to do. */
#include <stdio.h>
#include <stdlib.h>

#define SND_MEMORY 0x4
#define SND_PURGE 0x40

int PlaySound(const void *sound, void *module, unsigned int flags)
{
    const unsigned char *wave = sound;
    const char *path = getenv("WINMM_OUT");
    unsigned long length;
    FILE *out;

    if (wave == NULL || (flags & SND_PURGE) || !(flags & SND_MEMORY))
        return 1;
    length = 8 + (wave[4] | wave[5] << 8 | wave[6] << 16 | (unsigned long)wave[7] << 24);
    out = fopen(path != NULL ? path : "/tmp/playsound.wav", "wb");
    if (out == NULL)
        return 0;
    fwrite(wave, 1, length, out);
    fclose(out);
    return 1;
}
