Imports System.IO

Public Class Form1Tests
	Implements IDisposable

	''' <summary>
	''' xUnit builds a new instance for each test, so every test starts from a freshly shown form
	''' that Dispose closes.
	''' </summary>
	Private form As Form1 = New Form1()

	Public Sub New()
		' The build puts employees.xml beside the program; Form1 reads it from the working directory.
		Directory.SetCurrentDirectory(AppDomain.CurrentDomain.BaseDirectory)
		form.Show()
	End Sub

	Public Sub Dispose() Implements IDisposable.Dispose
		form.Dispose()
	End Sub

	Private Function List() As ListView
		Return form.Controls("DataListView1")
	End Function

	Private Function Names() As String()
		Return List().Items.Cast(Of ListViewItem)().Select(Function(i) i.Text).ToArray()
	End Function

	''' <summary>
	''' The filter box is set before the click, and the default empty string clears any filter.
	''' </summary>
	Private Sub Click(ByVal button As String, Optional ByVal filter As String = "")
		form.Controls("Filter").Text = filter
		CType(form.Controls(button), Button).PerformClick()
	End Sub

	<Fact>
	Public Sub StartHidesTheFilterControls()
		' Or evaluates both sides, so the test passes only when both controls are hidden.
		Assert.False(form.Controls("Filter").Visible Or form.Controls("button2").Visible)
	End Sub

	<Fact>
	Public Sub LoadShowsTheFileAndTheFilterControls()
		Click("button1")
		Assert.Equal(New String() {"Name", "Dept", "Salary"}, List().Columns.Cast(Of ColumnHeader)().Select(Function(c) c.Text))
		Assert.Equal(New String() {"Alice Brown", "Bob Carter", "Carol Diaz", "Dan Evans"}, Names())
		' Items(1) is the second row, Bob Carter, and SubItems(2) is its Salary column.
		Assert.Equal("68000", List().Items(1).SubItems(2).Text)
		Assert.True(form.Controls("Filter").Visible And form.Controls("button2").Visible)
	End Sub

	<Fact>
	Public Sub FilterLeavesTheMatchingRowsAndAnEmptyFilterAll()
		Click("button1")
		Click("button2", "Dept = 'Sales'")
		Assert.Equal(New String() {"Alice Brown", "Carol Diaz"}, Names())
		' No filter argument means an empty filter, which should bring back all four rows.
		Click("button2")
		Assert.Equal(4, Names().Length)
	End Sub

	<Fact>
	Public Sub FilterSetBeforeLoadAppliesAfterIt()
		Dim view As XmlNet.VB.DataListView = List()
		' Set before Load, the filter is only stored and then applied when Load builds its view.
		view.RowFilter = "Dept = 'Support'"
		view.Load(File.ReadAllText("employees.xml"))
		Assert.Equal(New String() {"Dan Evans"}, Names())
	End Sub
End Class
