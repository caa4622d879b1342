/*
 * STAND-IN for protect.dll -- not the real library.
 *
 * The program's StringHolder (src/Module1.vb) asks protect.dll for a key per
 * string id and decodes its hidden strings with it.  The real library is not
 * available here, and this stand-in knows no real key: GetStringKey returns
 * one fixed key for every id, so hidden strings come out scrambled.  It
 * decodes nothing.
 *
 * Built to libprotect.so beside the exe; Mono resolves DllImport("protect.dll")
 * to it.  Only the entry point the program calls is provided.
 */

int GetStringKey(int stringId)
{
    (void)stringId;
    return 0;
}
