/*
 * Shows a window with two text boxes and a button stacked at fixed pixel positions, and runs it as
 * the application's main form.
 */
using System.Drawing;
using System.Windows.Forms;

namespace VbAddCtrl
{
	public partial class AddControlForm : Form
	{
		public static void Main(string[] args)
		{
			Application.Run(new AddControlForm());
		}
		public AddControlForm()
		{
			Text1 = new TextBox();
			Text2 = new TextBox();
			Button1 = new Button();
			// Rows sit 30 pixels apart, at y 20, 50 and 80.
			Text1.Location = new Point(20, 20);
			Text1.Size = new Size(100, 20);
			Text2.Location = new Point(20, 50);
			Text2.Size = new Size(100, 20);
			Button1.Location = new Point(20, 80);
			Button1.Size = new Size(100, 20);
			// Each control appears on the form only once it is added to this collection.
			Controls.Add(Text1);
			Controls.Add(Text2);
			Controls.Add(Button1);
		}
	}
}
