/*
 * Runs a half-transparent window in a Windows Forms message loop, scrolling its client area
 * whenever it is smaller than 400 by 300 pixels.
 */
using System.Drawing;
using System.Windows.Forms;

public class SampleForm : Form
{
    public static void Main(string[] args)
    {
        // Blocks until the form closes, then Main returns.
        Application.Run(new SampleForm());
    }

    public SampleForm()
    {
        Text = "サンプルアプリケーション";  // フォームのタイトルバーに表示される文字列を指定します。
        Opacity = 0.5;                  // フォームの透明度を指定します。
        AutoScroll = true;              // スクロールバーを自動表示する。
        AutoScrollMinSize = new Size(400, 300); // スクロールサイズを指定する。
    }
}
