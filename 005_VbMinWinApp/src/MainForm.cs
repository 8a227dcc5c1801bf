/*
 * Shows one empty window and runs its message loop.
 */
using System.Windows.Forms;

namespace VbMinWinApp
{
    public class MainForm : Form
    {
        public static void Main(string[] args)
        {
            // Blocks until this window closes, then the program ends.
            Application.Run(new MainForm());
        }
    }
}
