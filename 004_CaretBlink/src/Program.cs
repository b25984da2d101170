using System;
using System.Windows.Forms;

namespace CaretBlink
{
    static class Program
    {
        [STAThread]
        static void Main()
        {
            Application.Run(new CaretBlinkForm());
        }
    }
}
