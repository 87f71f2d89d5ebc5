/*
 * Starts the program: loads the first command-line file into the form with Read, then a second one
 * with Read1 when given, then shows the form.
 */
using System;
using System.Windows.Forms;

namespace Wscnt
{
    static class Program
    {
        [STAThread]
        static void Main(string[] args)
        {
            var form = new Form1();
            form.path = args[0];
            form.Read();
            if (args.Length > 1)
            {
                form.path1 = args[1];
                form.Read1();
            }
            Application.Run(form);
        }
    }
}
