/*
 * Shows a window with two text boxes and a button whose click adds the two boxes' integers and
 * displays the sum.
 */
using System;
using System.Drawing;
using System.Windows.Forms;

public class SumForm : System.Windows.Forms.Form
{
	private System.Windows.Forms.TextBox Text1;
	private System.Windows.Forms.TextBox Text2;
	private System.Windows.Forms.Button Button1;

	public static void Main(string[] args)
	{
		Application.Run(new SumForm());
	}
	public SumForm()
	{
		Text1 = new TextBox();
		Text2 = new TextBox();
		Button1 = new Button();

		// Controls stack 30 pixels apart at x 20, each 100 by 20.
		Text1.Location = new Point(20,20);
		Text1.Size = new Size(100,20);

		Text2.Location = new Point(20,50);
		Text2.Size = new Size(100,20);

		Button1.Location = new Point(20,80);
		Button1.Size = new Size(100,20);

		Controls.Add(Text1);
		Controls.Add(Text2);
		Controls.Add(Button1);

		Button1.Click += new EventHandler(Button1Click);
	}

	private void Button1Click(Object sender, EventArgs e)
	{
		// int.Parse throws on empty, non-numeric or out-of-range text; nothing here catches it.
		int a = int.Parse(Text1.Text);
		int b = int.Parse(Text2.Text);
		MessageBox.Show((a + b).ToString());
	}
}
