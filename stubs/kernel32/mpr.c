/* Stand-in for mpr.dll's network-drive functions for Mono on Linux, in plain C: there is no Windows
   network here, so each call answers ERROR_NO_NETWORK and the caller reports it. */
#define ERROR_NO_NETWORK 1222

int WNetAddConnection2A(void *netResource, const char *password, const char *userName, int flags) { return ERROR_NO_NETWORK; }
int WNetCancelConnection2A(const char *name, int flags, int force) { return ERROR_NO_NETWORK; }
int WNetConnectionDialog(int hwnd, int type) { return ERROR_NO_NETWORK; }
int WNetDisconnectDialog(int hwnd, int type) { return ERROR_NO_NETWORK; }
