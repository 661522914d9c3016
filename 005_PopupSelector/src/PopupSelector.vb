' Shows the items of an RDLookup in a borderless dialog, a page at a time, and lets the user pick
' rows with a Select button on each row. Row 0 of the grid is a filter row. Editing one of its
' cells stores that field's filter text, builds an XML expression and reloads page one through the
' filtered query. Its button clears every filter. Both loaders rebuild _dt, the grid's data
' source, with the filter row first and the data rows after it. Picked grid row indexes gather in
' _SelectedRow. _offset and _count drive paging, and UpdateButtons sets Previous and Next from
' them.
Imports System
Imports System.Data
Imports System.Collections.Generic
Imports SOLRIFEN.ClientAPI
Imports System.Windows.Forms

Public Class PopupSelector
    ''' <summary>
    ''' Sent from panelTitle_MouseDown, these make the system treat a press on the panel as a press
    ''' on a title bar, so the form can be dragged.
    ''' </summary>
    Public Const WM_NCLBUTTONDOWN = &HA1
    Public Const HT_CAPTION = &H2
    Declare Function SendMessage Lib "user32.dll" (ByVal hWnd As IntPtr, ByVal Msg As Integer, ByVal wParam As Integer, ByVal lParam As Integer) As Integer
    Declare Function ReleaseCapture Lib "user32.dll" () As Boolean

    ''' <summary>
    ''' Has one string column per index field, in index-card order; row 0 is always the filter row.
    ''' </summary>
    Public _dt As New DataTable
    Private _lookup As RDLookup
    Private _lookupCard As RDIndexCard
    Private _isMultiple As Boolean
    ''' <summary>
    ''' Index of the first item on the current page; it moves in steps of _count and goes back to 0
    ''' whenever the filter changes.
    ''' </summary>
    Private _offset As Long
    Private _count As Long
    ''' <summary>
    ''' Holds grid row indexes, never row 0, so an item's position on the current page is the stored
    ''' value minus one; it is emptied on paging and filter edits.
    ''' </summary>
    Public _SelectedRow As New List(Of Integer)

    ''' <summary>
    ''' These three lists run parallel to the _dt columns: entry i holds the query name "Field"+Id,
    ''' the numeric field type and the user's filter text, where "" means no filter on that field.
    ''' </summary>
    Private _filterFields As New List(Of String)
    Private _filterTypes As New List(Of String)
    Private _filterValues As New List(Of String)
    Private _expStr As String = ""
    Private _searchDefaultText As String = "Type here to search"

    ''' <summary>
    ''' Later code expects the Select button at grid column 0 and data columns at 1 to n, for
    ''' example _filterValues(e.ColumnIndex - 1).
    ''' </summary>
    Public Sub New(ByVal lookup As RDLookup, ByVal isMultiple As Boolean, ByVal offset As Long, ByVal count As Long)

        InitializeComponent()
        _isMultiple = isMultiple
        _lookup = lookup
        _lookupCard = _lookup.GetIndexCard
        _offset = offset
        _count = count
        'Setup Data Table

        For Each field As RDIndexField In _lookupCard.IndexFields
            Dim col As New DataColumn(field.Name, GetType(String))
            col.DefaultValue = field.FieldDefault
            _dt.Columns.Add(col)
            _filterFields.Add("Field" + field.Id)
            ' The enum's integer value is sent as text in the <Type> element of each criterion.
            _filterTypes.Add(CInt(field.IndexFieldType).ToString())
            _filterValues.Add("")
        Next
        GetLookupItem(_offset, _count)

        SelectorGridView.DataSource = _dt
        Dim dataGridViewButtonColumn1 As New DataGridViewButtonColumn()

        dataGridViewButtonColumn1.Name = "Selector"
        dataGridViewButtonColumn1.Text = "Select"
        dataGridViewButtonColumn1.UseColumnTextForButtonValue = True
        dataGridViewButtonColumn1.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        dataGridViewButtonColumn1.DefaultCellStyle.BackColor = System.Drawing.Color.White

        If SelectorGridView.Columns("Selector") Is Nothing Then
            SelectorGridView.Columns.Insert(SelectorGridView.DisplayedColumnCount(True), dataGridViewButtonColumn1)
        End If
        SelectorGridView.Columns(0).Width = 100
        btnPrevious.Enabled = False
    End Sub
    ''' <summary>
    ''' Handles three cases: a Select button on a data row, the Clear button on the filter row, or a
    ''' filter cell.
    ''' </summary>
    Private Sub SelectorGridView_CellClick(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles SelectorGridView.CellClick
        ' A click on a data row's button toggles that row in _SelectedRow and shows the state with
        ' a blue or white background.
        If e.ColumnIndex = SelectorGridView.Columns("Selector").Index AndAlso e.RowIndex > 0 Then
            If Not _SelectedRow.Contains(e.RowIndex) Then
                _SelectedRow.Add(e.RowIndex)
                SelectorGridView.Rows(e.RowIndex).DefaultCellStyle.BackColor = Color.LightSkyBlue
            Else
                _SelectedRow.Remove(e.RowIndex)
                SelectorGridView.Rows(e.RowIndex).DefaultCellStyle.BackColor = Color.White
            End If
            ' In single mode any such click sets DialogResult to OK, which closes a dialog shown
            ' modally.
            If _isMultiple = False Then
                Me.DialogResult = System.Windows.Forms.DialogResult.OK
            End If
        ElseIf e.ColumnIndex = SelectorGridView.Columns("Selector").Index AndAlso e.RowIndex = 0 Then
            For i As Integer = 1 To _dt.Columns.Count
                SelectorGridView.Rows(0).Cells(i).Value = ""
            Next
            _expStr = ""
            _offset = 0
            GetLookupItem(_offset, _count)
            btnPrevious.Enabled = False
        ElseIf e.ColumnIndex <> SelectorGridView.Columns("Selector").Index AndAlso e.RowIndex = 0 Then
            SelectorGridView.CurrentCell = SelectorGridView.Rows(e.RowIndex).Cells(e.ColumnIndex)
            SelectorGridView.CurrentCell.Style.ForeColor = Color.Black
            SelectorGridView.BeginEdit(True)
        End If
    End Sub

    Private Sub panelTitle_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles panelTitle.MouseDown
        If e.Button = Windows.Forms.MouseButtons.Left Then
            ReleaseCapture()
            SendMessage(Me.Handle, WM_NCLBUTTONDOWN, HT_CAPTION, 0)
        End If
    End Sub

    Private Sub btnClose_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnClose.Click
        Me.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.Close()
    End Sub

    Private Sub TableLayoutPanel1_Paint(ByVal sender As Object, ByVal e As System.Windows.Forms.PaintEventArgs) Handles TableLayoutPanel1.Paint
        ControlPaint.DrawBorder(e.Graphics, TableLayoutPanel1.ClientRectangle, Color.FromArgb(174, 174, 174), ButtonBorderStyle.Solid)
    End Sub

    Private Sub SelectorGridView_Paint(ByVal sender As Object, ByVal e As System.Windows.Forms.PaintEventArgs) Handles SelectorGridView.Paint
        ControlPaint.DrawBorder(e.Graphics, SelectorGridView.ClientRectangle, Color.FromArgb(174, 174, 174), ButtonBorderStyle.Solid)
    End Sub

    ''' <summary>
    ''' Selection is cleared because the stored row indexes belong to the page being replaced; the
    ''' filtered or unfiltered query is picked to match the current filter state.
    ''' </summary>
    Private Sub btnPrevious_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnPrevious.Click
        _SelectedRow.Clear()
        _offset -= _count
        If Not IsFiltered() Then
            GetLookupItem(_offset, _count)
        Else
            GetLookupItemWithFilter(_offset, _count, _expStr)
        End If
        UpdateButtons()
    End Sub
    Private Sub btnNext_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnNext.Click
        _SelectedRow.Clear()
        _offset += _count
        If Not IsFiltered() Then
            GetLookupItem(_offset, _count)
        Else
            GetLookupItemWithFilter(_offset, _count, _expStr)
        End If
        UpdateButtons()
    End Sub
    ''' <summary>
    ''' The loaders also call this directly to restyle the rebuilt filter row: placeholder cells
    ''' turn blue and row 0's button reads "Clear". Errors such as a missing row or cell, for
    ''' instance before the grid is bound, are swallowed.
    ''' </summary>
    Private Sub PopupSelector_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Try
            For i As Integer = 1 To _dt.Columns.Count
                If SelectorGridView.Rows(0).Cells(i).Value.ToString() = _searchDefaultText Then
                    SelectorGridView.Rows(0).Cells(i).Style.ForeColor = Color.FromArgb(0, 102, 165)
                End If
            Next
            Dim cell As DataGridViewButtonCell = DirectCast(SelectorGridView.Rows(0).Cells(0), DataGridViewButtonCell)
            cell.UseColumnTextForButtonValue = False
            cell.Value = "Clear"
        Catch ex As Exception

        End Try
        btnOK.Visible = _isMultiple
        SelectorGridView.ClearSelection()
    End Sub

    Private Sub SelectorGridView_CellValueChanged(sender As Object, e As DataGridViewCellEventArgs) Handles SelectorGridView.CellValueChanged
        _SelectedRow.Clear()
        ' Column index minus one maps a grid column to its filter entry, because the button column
        ' is at 0.
        Dim val As String = SelectorGridView.Rows(e.RowIndex).Cells(e.ColumnIndex).Value.ToString()
        _filterValues(e.ColumnIndex - 1) = val
        ' The items are reloaded once the grid has finished committing the edit that raised this
        ' event; Mono's grid goes on with its own rows afterwards.
        BeginInvoke(New MethodInvoker(AddressOf ApplyFilter))
    End Sub

    ''' <summary>
    ''' Builds one criterion per field, empty ones included, each with the "like" operator and
    ''' followed by an "and" condition. With fields of Id 3 and 7 and "ab" typed in the first, it
    ''' gives
    ''' &lt;Expression&gt;&lt;Criteria&gt;&lt;Name&gt;Field3&lt;/Name&gt;&lt;Type&gt;n&lt;/Type&gt;&lt;Operator&gt;like&lt;/Operator&gt;&lt;Value&gt;ab&lt;/Value&gt;&lt;/Criteria&gt;&lt;Condition&gt;and&lt;/Condition&gt;…Field7…&lt;Value&gt;&lt;/Value&gt;…&lt;/Expression&gt;.
    ''' SecurityElement.Escape keeps characters like &amp; and &lt; from breaking the XML.
    ''' </summary>
    Private Sub ApplyFilter()
        If IsFiltered() Then
            _expStr = "<Expression>"
            For i As Integer = 0 To _filterFields.Count - 1
                _expStr += ("<Criteria>" _
                    + ("<Name>" + _filterFields(i) + "</Name>" _
                    + ("<Type>" + _filterTypes(i) + "</Type>" _
                    + ("<Operator>like</Operator>" _
                    + ("<Value>" + System.Security.SecurityElement.Escape(_filterValues(i)) + "</Value>" _
                    + ("</Criteria>" _
                    + "<Condition>and</Condition>"))))))
            Next
            _expStr += "</Expression>"
            ' Goes back to page one because the old offset may be beyond the end of the filtered
            ' results.
            _offset = 0

            GetLookupItemWithFilter(_offset, _count, _expStr)
            UpdateButtons()
        Else
            _offset = 0
            GetLookupItem(_offset, _count)
            UpdateButtons()
        End If

    End Sub

    ''' <summary>
    ''' Fills each filter cell with the active filter text or the placeholder, then inserts the row
    ''' at index 0 so it sits above the data rows.
    ''' </summary>
    Private Sub AddFilterRow()
        Dim row As DataRow = _dt.NewRow()
        For i As Integer = 0 To _dt.Columns.Count - 1
            If Not String.IsNullOrEmpty(_filterValues(i)) Then
                row(i) = _filterValues(i)
            Else
                row(i) = _searchDefaultText
            End If

        Next
        _dt.Rows.InsertAt(row, 0)
    End Sub

    ''' <summary>
    ''' Rebuilds _dt as the filter row followed by up to count items from offset. Each column is
    ''' filled from the item node's "Field"+Id attribute.
    ''' </summary>
    Private Sub GetLookupItem(offset As Long, count As Long)
        _dt.Clear()
        AddFilterRow()
        PopupSelector_Load(Nothing, Nothing)

        Dim rdItemLookup As List(Of RDLookupItem) = _lookup.GetLookupItems(offset, count)
        For Each item As RDLookupItem In rdItemLookup
            Dim row As DataRow = _dt.NewRow()
            ''add value for Field column first
            For Each field As RDIndexField In _lookup.GetIndexCard.IndexFields
                Dim value As String = item.Node.Attributes("Field" + field.Id).Value
                row(field.Name) = value
            Next
            _dt.Rows.Add(row)
        Next
        ' The division is floating point, so offset 40 with count 20 shows "Page: 3".
        lblPage.Text = "Page: " + CStr(((offset / count) + 1))
    End Sub

    ''' <summary>
    ''' Does the same as GetLookupItem, but the server applies expStr before paging.
    ''' </summary>
    Private Sub GetLookupItemWithFilter(offset As Long, count As Long, expStr As String)
        _dt.Clear()

        AddFilterRow()
        PopupSelector_Load(Nothing, Nothing)


        Dim rdItemLookup As List(Of RDLookupItem) = _lookup.GetLookupItemsWithExpression(expStr, offset, count, "", False)
        For Each item As RDLookupItem In rdItemLookup
            Dim row As DataRow = _dt.NewRow()
            ''add value for Field column first
            For Each field As RDIndexField In _lookup.GetIndexCard.IndexFields
                Dim value As String = item.Node.Attributes("Field" + field.Id).Value
                row(field.Name) = value
            Next
            _dt.Rows.Add(row)
        Next
        lblPage.Text = "Page: " + CStr(((offset / count) + 1))

    End Sub

    ''' <summary>
    ''' True as soon as any field has non-empty filter text.
    ''' </summary>
    Private Function IsFiltered() As Boolean
        Dim filtered As Boolean = False
        For Each val As String In _filterValues
            If Not String.IsNullOrEmpty(val) Then
                filtered = True
                Exit For
            End If
        Next
        Return filtered
    End Function

    Private Sub UpdateButtons()
        If (_offset = 0) Then
            btnPrevious.Enabled = False
        Else
            btnPrevious.Enabled = True
        End If

        ' Rows.Count - 1 leaves out the filter row. With _count 20, a page of 20 items enables
        ' Next and a page of 13 disables it.
        If (_dt.Rows.Count - 1 < _count) Then
            btnNext.Enabled = False
        Else
            btnNext.Enabled = True
        End If
        ' Leaves no current cell after a reload.
        SelectorGridView.CurrentCell = Nothing

    End Sub
End Class
