/* Stand-in for GetUserNameA of advapi32.dll (Windows only): the current user's login name, for
   StockCountSA's GetCurrUserName. Built into libadvapi32.so by the build and mapped to advapi32.dll
   by a dllmap in StockCountSA.exe.config. */
#include <pwd.h>
#include <string.h>
#include <unistd.h>

int GetUserNameA(char *buffer, int *size)
{
    struct passwd *user = getpwuid(geteuid());
    if (user == NULL || (int)strlen(user->pw_name) + 1 > *size)
        return 0;
    strcpy(buffer, user->pw_name);
    *size = (int)strlen(user->pw_name) + 1;
    return 1;
}
