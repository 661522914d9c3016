/*
 * Process-wide static login name, password and domain number, starting empty and zero.
 */
using MessageBox = System.Windows.Forms.MessageBox;

namespace SOLRIFEN.Interface
{
    internal class LoginClass
    {
        public static string Login = "";
        public static string Password = "";
        public static long Domain = 0;
    }
}
