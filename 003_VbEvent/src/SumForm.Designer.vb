Partial Class SumForm
	Private Text1 As TextBox
	Private Text2 As TextBox
	Private WithEvents Button1 As Button
End Class
