Partial Public Class Form1
	Inherits System.Windows.Forms.Form
    Friend WithEvents button2 As System.Windows.Forms.Button
    Friend WithEvents DataListView1 As XmlNet.VB.DataListView
	Friend WithEvents Filter As System.Windows.Forms.TextBox
    Friend WithEvents button1 As System.Windows.Forms.Button
	Private components As System.ComponentModel.Container = Nothing

	Protected Overloads Overrides Sub Dispose(disposing as Boolean)
		If disposing Then
			If Not (components Is Nothing) Then
				components.Dispose()
			End If
		End If
		MyBase.Dispose(disposing)
	End Sub

	<System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Me.button2 = New System.Windows.Forms.Button
        Me.Filter = New System.Windows.Forms.TextBox
        Me.button1 = New System.Windows.Forms.Button
        Me.DataListView1 = New XmlNet.VB.DataListView
        Me.SuspendLayout()
        '
        'button2
        '
        Me.button2.Location = New System.Drawing.Point(240, 240)
        Me.button2.Name = "button2"
        Me.button2.Size = New System.Drawing.Size(48, 24)
        Me.button2.TabIndex = 7
        Me.button2.Text = "Filter"
        Me.button2.Visible = False
        '
        'Filter
        '
        Me.Filter.Location = New System.Drawing.Point(8, 240)
        Me.Filter.Name = "Filter"
        Me.Filter.Size = New System.Drawing.Size(224, 20)
        Me.Filter.TabIndex = 6
        Me.Filter.Text = ""
        Me.Filter.Visible = False
        '
        'button1
        '
        Me.button1.Location = New System.Drawing.Point(368, 240)
        Me.button1.Name = "button1"
        Me.button1.Size = New System.Drawing.Size(88, 24)
        Me.button1.TabIndex = 5
        Me.button1.Text = "Load..."
        '
        'DataListView1
        '
        Me.DataListView1.Font = New System.Drawing.Font("Verdana", 8.0!)
        Me.DataListView1.FullRowSelect = True
        Me.DataListView1.Location = New System.Drawing.Point(8, 8)
        Me.DataListView1.Name = "DataListView1"
        Me.DataListView1.RowFilter = ""
        Me.DataListView1.Size = New System.Drawing.Size(448, 224)
        Me.DataListView1.TabIndex = 8
        Me.DataListView1.View = System.Windows.Forms.View.Details
        '
        'Form1
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(5, 13)
        Me.ClientSize = New System.Drawing.Size(464, 273)
        Me.Controls.AddRange(New System.Windows.Forms.Control() {Me.DataListView1, Me.button2, Me.Filter, Me.button1})
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.Fixed3D
        Me.MaximizeBox = False
        Me.Name = "Form1"
        Me.Text = "Testing the DataListView Control"
        Me.ResumeLayout(False)

    End Sub
End Class
