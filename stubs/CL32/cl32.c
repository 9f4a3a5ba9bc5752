/* Stand-in for CL32.DLL, the copy-protection dongle's Windows driver library.
   No dongle is attached to this machine: cl_login, the one function a job
   calls, answers -1 (Dongle Missing) whatever key it is given. */
short cl_login(const char *dKey)
{
    (void)dKey;
    return -1;
}
