/*
 * Shows a window with two text boxes stacked above a button, placed at fixed pixel positions 30
 * apart, as the application's main form.
 */
using System.Windows.Forms;
using System.Drawing;

public class InputForm : System.Windows.Forms.Form
{
    System.Windows.Forms.TextBox Text1, Text2;     // textboxes
    System.Windows.Forms.Button Button1;           // button
    
    public static void Main(string[] args)
    {
        Application.Run(new InputForm());
    }
    
    public InputForm()
    {
        Text1 = new TextBox();
        Text2 = new TextBox();
        Button1 = new Button();

        Text1.Location = new Point(20, 20);
        Text1.Size = new Size(100, 20);
        Text2.Location = new Point(20, 50);
        Text2.Size = new Size(100, 20);
        Button1.Location = new Point(20, 80);
        Button1.Size = new Size(100, 20);

        // Controls appear on the form only once added to its Controls collection.
        Controls.Add(Text1);
        Controls.Add(Text2);
        Controls.Add(Button1);
    }
}
