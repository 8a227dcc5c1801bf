using System;
using System.Reflection;
using System.Runtime.ExceptionServices;
using System.Windows.Forms;

static class Ui
{
	// Runs a program's Main, hands its form to the job once the message loop runs, then closes the form so Main returns.
	public static void Run(Action<string[]> main, Action<Form> job)
	{
		ExceptionDispatchInfo error = null;
		var timer = new Timer { Interval = 100 };
		timer.Tick += (s, e) =>
		{
			timer.Stop();
			Form form = Application.OpenForms[0];
			try { job(form); } catch (Exception ex) { error = ExceptionDispatchInfo.Capture(ex); }
			form.Close();
		};
		timer.Start();
		main(null);
		error?.Throw();
	}

	// Clicks the button and returns the text of the message box it shows, closing that box (Mono keeps the text in msgbox_text).
	public static string Message(Control button)
	{
		string text = null;
		var timer = new Timer { Interval = 100 };
		timer.Tick += (s, e) =>
		{
			foreach (Form form in Application.OpenForms)
				if (form.Modal)
				{
					timer.Stop();
					text = (string)form.GetType().GetField("msgbox_text", BindingFlags.NonPublic | BindingFlags.Instance).GetValue(form);
					form.Close();
					return;
				}
		};
		timer.Start();
		((Button)button).PerformClick();
		timer.Stop();
		return text;
	}
}
