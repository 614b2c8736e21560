/* Stand-in for user32.dll's PostMessageA for Mono on Linux, in plain C: no Windows programs run here to be told of
   a change (RegDate's WM_SETTINGCHANGE broadcast), so the message is accepted and goes nowhere. */
int PostMessageA(int hwnd, unsigned msg, int wparam, int lparam) { return 1; }
