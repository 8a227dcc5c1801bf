using System.Windows.Forms;

namespace VbAddCtrl
{
	partial class AddControlForm
	{
		private TextBox Text1;
		private TextBox Text2;
		private Button Button1;
	}
}
