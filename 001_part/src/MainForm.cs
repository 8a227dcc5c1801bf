/*
 * Starts a Windows Forms app whose only window is an empty MainForm.
 */
using System.Windows.Forms;

public class MainForm : Form {
    /// <summary>
    /// Application.Run blocks until this form closes, then Main returns.
    /// </summary>
    public static void Main(string[] args) => Application.Run(new MainForm());
    public MainForm()
    {
    }
}
