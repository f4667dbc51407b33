/*
 * Adds a TextBox helper that appends text after a CRLF separator, except when the box is empty,
 * where it avoids a leading blank line.
 */
using System.Windows.Forms;

namespace UranoMCTC
{
    public static class WinFormsExtensions
    {
        public static void AppendLine(this TextBox source, string value)
        {
            if (source.Text.Length == 0)
            {
                source.Text = value;

                return;
            }
            else
            {
                source.AppendText("\r\n" + value);
            }
        }
    }
}
