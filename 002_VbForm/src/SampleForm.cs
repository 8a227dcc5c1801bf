/*
 * Starts a Windows Forms app whose half-transparent window shows scroll bars around a 400 by 300
 * content area.
 */
using System.Windows.Forms;
using System.Drawing;

namespace VbForm {
public class SampleForm : Form {

	public static void Main(string[] args) {
		// Run blocks, pumping window messages until this form closes.
		Application.Run(new SampleForm());
	}

	public SampleForm() {
		Text = "サンプルアプリケーション";        //フォームのテキストの設定
		this.Opacity = 0.5;                      //透明度の設定
		this.AutoScroll = true;                  //自動スクロールの設定	
		this.AutoScrollMinSize = new Size(400, 300); //スクロール範囲を400×300に設定
	}
}
 
}
