''' <summary>
''' Shows a window with two text boxes stacked above a button; each click parses both boxes with
''' Integer.Parse and shows their sum in a message box, so non-integer text raises an exception
''' there.
''' </summary>
Public Class SumForm
	Inherits Form

	<STAThread>
	Shared Sub Main(args() As String)
		Application.Run(New SumForm())
	End Sub

	Public Sub New()
		Text1 = New TextBox()
		Text2 = New TextBox()
		Button1 = New Button()
		Text1.Location = New Point(20, 20)
		Text1.Size = New Size(100, 20)
		Text2.Location = New Point(20, 50)
		Text2.Size = New Size(100, 20)
		Button1.Location = New Point(20, 80)
		Button1.Size = New Size(100, 20)

		Controls.Add(Text1)
		Controls.Add(Text2)
		Controls.Add(Button1)
	End Sub

	Private Sub Button1Click(ByVal sender As Object, ByVal e As EventArgs) Handles Button1.Click
		Dim a As Integer = Integer.Parse(Text1.Text)
		Dim b As Integer = Integer.Parse(Text2.Text)
		MessageBox.Show((a + b).ToString())
	End Sub
End Class
