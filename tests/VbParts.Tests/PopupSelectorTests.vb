''' <summary>
''' PopupSelector on the stand-in's Projects table lookup, used as a caller uses it: shown, paged,
''' filtered and picked from.
''' </summary>
Public Class PopupSelectorTests
    Inherits WithServer

    Private Shared Function Grid(f As Form) As DataGridView
        ' Find searches the whole control tree by name. Single throws when there is no match or
        ' more than one.
        Return CType(f.Controls.Find("SelectorGridView", True).Single(), DataGridView)
    End Function

    Private Shared Sub Press(f As Form, name As String)
        CType(f.Controls.Find(name, True).Single(), Button).PerformClick()
    End Sub

    Private Shared Function Codes(f As PopupSelector.PopupSelector) As String()
        ' Skip(1) drops row 0 of _dt, which is the filter row rather than a lookup item.
        Return f._dt.Rows.Cast(Of DataRow).Skip(1).Select(Function(r) CStr(r("Code"))).ToArray()
    End Function

    Private Shared Sub ClickCell(f As Form, column As Integer, row As Integer)
        ' The protected OnCellClick is called through reflection, so the grid's click handling
        ' runs without a mouse.
        GetType(DataGridView).GetMethod("OnCellClick", Reflection.BindingFlags.Instance Or Reflection.BindingFlags.NonPublic).Invoke(Grid(f), {New DataGridViewCellEventArgs(column, row)})
    End Sub

    <Fact>
    Public Sub ItPagesThroughTheLookupAndFiltersOnTheFilterRow()
        Dim srv = LoggedIn()
        ' With a page size of 2, the five items fall into three pages of 2, 2 and 1, and Next is
        ' disabled on the last page.
        Using f As New PopupSelector.PopupSelector(srv.GetLookupByName("Projects"), False, 0, 2)
            f.Show()
            Assert.Equal("Type here to search", f._dt.Rows(0)("Code"))
            Assert.Equal({"P-100", "P-200"}, Codes(f))
            Press(f, "btnNext")
            Assert.Equal({"P-300", "Q-400"}, Codes(f))
            Assert.Equal("Page: 2", f.Controls.Find("lblPage", True).Single().Text)
            Press(f, "btnNext")
            Assert.Equal({"Q-500"}, Codes(f))
            Assert.False(f.Controls.Find("btnNext", True).Single().Enabled)
            Press(f, "btnPrevious")
            ' Two Previous presses return to page 1.
            Press(f, "btnPrevious")
            Assert.Equal({"P-100", "P-200"}, Codes(f))

            ' the user clicks the Code filter cell (Mono raises the click before it selects the cell),
            ' types Q and presses Enter, which commits the edit and moves down a row
            ClickCell(f, 1, 0)
            Grid(f).EditingControl.Text = "Q"
            Grid(f).EndEdit()
            Grid(f).CurrentCell = Grid(f).Rows(1).Cells(1)
            ' DoEvents lets queued work run, so the filter is applied before the rows are checked.
            Application.DoEvents()
            Assert.Equal({"Q-400", "Q-500"}, Codes(f))
            ' While a filter is set, the first cell of row 0 reads "Clear". Clicking it drops the
            ' filter and goes back to the unfiltered first page.
            Assert.Equal({"Clear", "Q-400", "Q-500"}, Grid(f).Rows.Cast(Of DataGridViewRow).Select(Function(r) CStr(If(r.Index = 0, r.Cells(0).Value, r.Cells("Code").Value))))
            ClickCell(f, 0, 0)
            Assert.Equal({"P-100", "P-200"}, Codes(f))
        End Using
    End Sub

    <Fact>
    Public Sub ASelectionReturnsThePickedRows()
        Dim srv = LoggedIn()
        Using one As New PopupSelector.PopupSelector(srv.GetLookupByName("Projects"), False, 0, 3)
            one.Show()
            ' Row 0 is the filter row and row 1 is P-100, so row 2 picks P-200. A single-choice
            ' pick closes the dialog with OK at once.
            ClickCell(one, 0, 2)
            Assert.Equal(DialogResult.OK, one.DialogResult)
            Assert.Equal("P-200", one._dt.Rows(one._SelectedRow.Single())("Code"))
        End Using
        Using multiple As New PopupSelector.PopupSelector(srv.GetLookupByName("Projects"), True, 0, 3)
            multiple.Show()
            ClickCell(multiple, 0, 1)
            ClickCell(multiple, 0, 3)
            ' In multiple choice a click toggles a row, so row 1 clicked twice ends unselected.
            ' The dialog stays open and only P-300 is left.
            ClickCell(multiple, 0, 1)
            Assert.Equal(DialogResult.None, multiple.DialogResult)
            Assert.Equal({"P-300"}, multiple._SelectedRow.Select(Function(i) CStr(multiple._dt.Rows(i)("Code"))))
        End Using
    End Sub
End Class
