Imports System.Reflection
Imports System.Runtime.ExceptionServices
Imports System.Windows.Forms
Imports Xunit

Public Class SumFormTests
	' Runs SumForm's Sub Main, hands its form to the job once the message loop runs, then closes the form so Main returns.
	Private Shared Sub Run(job As Action(Of Form))
		Dim errorInfo As ExceptionDispatchInfo = Nothing
		Dim timer As New Timer With {.Interval = 100}
		AddHandler timer.Tick,
			Sub()
				timer.Stop()
				Dim form As Form = Application.OpenForms(0)
				Try
					job(form)
				Catch ex As Exception
					errorInfo = ExceptionDispatchInfo.Capture(ex)
				End Try
				form.Close()
			End Sub
		timer.Start()
		SumForm.Main(Nothing)
		errorInfo?.Throw()
	End Sub

	' Clicks the button and returns the text of the message box it shows, closing that box (Mono keeps the text in msgbox_text).
	Private Shared Function Message(button As Control) As String
		Dim text As String = Nothing
		Dim timer As New Timer With {.Interval = 100}
		AddHandler timer.Tick,
			Sub()
				For Each form As Form In Application.OpenForms
					If form.Modal Then
						timer.Stop()
						text = form.GetType().GetField("msgbox_text", BindingFlags.NonPublic Or BindingFlags.Instance).GetValue(form)
						form.Close()
						Return
					End If
				Next
			End Sub
		timer.Start()
		CType(button, Button).PerformClick()
		timer.Stop()
		Return text
	End Function

	<Fact>
	Public Sub ShowsTheSumOfBothBoxes()
		Run(Sub(f)
				f.Controls(0).Text = "7"
				f.Controls(1).Text = "8"
				Assert.Equal("15", Message(f.Controls(2)))
			End Sub)
	End Sub

	<Fact>
	Public Sub ThrowsOnAnEmptyBox()
		Run(Sub(f)
				f.Controls(0).Text = "7"
				Assert.Throws(Of FormatException)(Sub() CType(f.Controls(2), Button).PerformClick())
			End Sub)
	End Sub
End Class
