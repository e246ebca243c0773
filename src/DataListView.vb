Imports System.IO

Namespace XmlNet.VB

	' A ListView that shows the first table of an XML document, filtered by a DataView row filter.
	Public Class DataListView
		Inherits ListView

		''' <summary>
		''' Stays Nothing until Load runs, so RowFilter and ShowRows both depend on Load having been
		''' called first.
		''' </summary>
		Private tableView As DataView
		Private filterText As String = ""

		Public Property RowFilter() As String
			Get
				Return filterText
			End Get
			Set(ByVal value As String)
				' Before Load there is no view, so the filter is only stored here; Load then
				' passes the stored text to the DataView constructor.
				If Not (tableView Is Nothing) Then
					tableView.RowFilter = value
					ShowRows()
				End If
				filterText = value
			End Set
		End Property

		Public Sub Load(ByVal xml As String)
			Dim ds As DataSet = New DataSet()
			ds.ReadXml(New StringReader(xml))
			' Only the first table is read, and the empty sort string keeps rows in their document
			' order.
			tableView = New DataView(ds.Tables(0), filterText, "", DataViewRowState.CurrentRows)
			Me.Columns.Clear()
			For Each column As DataColumn In tableView.Table.Columns
				Me.Columns.Add(column.ColumnName, 100, HorizontalAlignment.Left)
			Next
			ShowRows()
		End Sub

		Private Sub ShowRows()
			Me.BeginUpdate()
			Me.Items.Clear()
			For Each row As DataRowView In tableView
				' The first column becomes the item text, so the inner loop starts at 1 to add
				' only the remaining columns as subitems.
				Dim item As ListViewItem = New ListViewItem(row(0).ToString())
				For i As Integer = 1 To tableView.Table.Columns.Count - 1
					item.SubItems.Add(row(i).ToString())
				Next
				Me.Items.Add(item)
			Next
			Me.EndUpdate()
		End Sub
	End Class

End Namespace
