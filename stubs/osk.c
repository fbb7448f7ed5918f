/* Stand-in for Windows' on-screen keyboard (C:\Windows\System32\osk.exe): shows nothing and
 * stays running, under the process name osk, until the program that started it kills it. */
#include <unistd.h>

int main(void)
{
    for (;;)
        pause();
}
