/*
 * Runs each sample program's real Main through Ui.Run, which hands the open window to a check once
 * the message loop starts and then closes it so Main can return. Shared helpers hold the checks
 * for the scrolling sample and the two-box input layout.
 */
using System;
using System.Drawing;
using System.Windows.Forms;
using Xunit;

public class FormTests
{
	[Fact]
	public void MainFormMainReturnsOnceItsEmptyWindowCloses()
	{
		// The form is only reachable through the callback, so it is kept here and checked after
		// Main returns; IsDisposed shows that closing it ended Main.
		Form shown = null;
		Ui.Run(MainForm.Main, f => shown = f);
		Assert.IsType<MainForm>(shown);
		Assert.Empty(shown.Controls);
		Assert.True(shown.IsDisposed);
	}

	[Fact]
	public void VbMinWinAppMainReturnsOnceItsWindowCloses()
	{
		Form shown = null;
		Ui.Run(VbMinWinApp.MainForm.Main, f => shown = f);
		Assert.IsType<VbMinWinApp.MainForm>(shown);
		Assert.True(shown.IsDisposed);
	}

	static void AssertSample(Form f)
	{
		Assert.Equal("サンプルアプリケーション", f.Text);
		Assert.Equal(0.5, f.Opacity);
		Assert.True(f.AutoScroll);
		Assert.Equal(new Size(400, 300), f.AutoScrollMinSize);
		// 200 by 150 is below 400 by 300 on both axes, so both scroll bars show; 500 by 400
		// exceeds both, so neither does.
		f.ClientSize = new Size(200, 150);
		Assert.True(f.HorizontalScroll.Visible && f.VerticalScroll.Visible);
		f.ClientSize = new Size(500, 400);
		Assert.False(f.HorizontalScroll.Visible || f.VerticalScroll.Visible);
	}

	[Fact]
	public void VbFormSampleFormScrollsBelow400By300() => Ui.Run(VbForm.SampleForm.Main, AssertSample);

	[Fact]
	public void SampleFormScrollsBelow400By300() => Ui.Run(SampleForm.Main, AssertSample);

	static void AssertInputs(Form f)
	{
		Assert.Equal(3, f.Controls.Count);
		// The controls stack 30 pixels apart: index 2 lands at x 20, y 80, size 100 by 20.
		for (int i = 0; i < 3; i++)
			Assert.Equal(new Rectangle(20, 20 + 30 * i, 100, 20), f.Controls[i].Bounds);
		Assert.IsType<Button>(f.Controls[2]);
		for (int i = 0; i < 2; i++)
			Assert.True(f.Controls[i] is TextBox box && box.Enabled && !box.ReadOnly);
	}

	[Fact]
	public void InputFormPlacesTwoTextBoxesAndAButton() => Ui.Run(InputForm.Main, AssertInputs);

	[Fact]
	public void AddControlFormPlacesTwoTextBoxesAndAButton() => Ui.Run(VbAddCtrl.AddControlForm.Main, AssertInputs);

	[Fact]
	public void SumFormShowsTheSumOfBothBoxes() => Ui.Run(SumForm.Main, f =>
	{
		f.Controls[0].Text = "12";
		f.Controls[1].Text = "30";
		Assert.Equal("42", Ui.Message(f.Controls[2]));
	});

	[Fact]
	public void SumFormThrowsOnAnEmptyBox() => Ui.Run(SumForm.Main, f =>
	{
		f.Controls[0].Text = "12";
		// The second box stays empty, and the test expects the click to throw FormatException out
		// of PerformClick.
		Assert.Throws<FormatException>(() => ((Button)f.Controls[2]).PerformClick());
	});
}
