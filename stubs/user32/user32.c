/* Stand-in for Windows' user32: the three entry points the demos call (GetCaretPos, ClientToScreen and
   SendMessage with LB_FINDSTRING), each handed on to managed code that registers itself through
   RegisterUser32Stub when the AlterS assembly loads. Built by stubs/AlterS/AlterS.csproj into libuser32.so. */
typedef int (*point_fn)(int hwnd, int *point);
typedef int (*message_fn)(int hwnd, int msg, int wparam, const char *text);

static point_fn caret_pos, client_to_screen;
static message_fn send_message;

void RegisterUser32Stub(point_fn caret, point_fn to_screen, message_fn message)
{
	caret_pos = caret;
	client_to_screen = to_screen;
	send_message = message;
}

int GetCaretPos(int *point) { return caret_pos ? caret_pos(0, point) : 0; }

int ClientToScreen(int hwnd, int *point) { return client_to_screen ? client_to_screen(hwnd, point) : 0; }

int SendMessage(int hwnd, int msg, int wparam, const char *text)
{
	return send_message ? send_message(hwnd, msg, wparam, text) : 0;
}

/* Mono looks up the ANSI name too. */
int SendMessageA(int hwnd, int msg, int wparam, const char *text) { return SendMessage(hwnd, msg, wparam, text); }
