' Loads employees.xml into DataListView1 on the first button's click, then shows the filter box
' and second button, which applies the box's text as a row filter.
Imports System.IO

Partial Public Class Form1

	Public Shared Sub Main()
		Application.Run(New Form1())
	End Sub

	Public Sub New()
		InitializeComponent()
	End Sub

    Private Sub button1_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles button1.Click
        ' The relative path is resolved against the current working directory.
        Dim sr As StreamReader = New StreamReader("employees.xml")
        Dim s As String = sr.ReadToEnd()
        sr.Close()
        Me.DataListView1.Load(s)

        Me.Filter.Visible = True
        Me.button2.Visible = True
    End Sub

    Private Sub button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles button2.Click
        DataListView1.RowFilter = Filter.Text
    End Sub
End Class
