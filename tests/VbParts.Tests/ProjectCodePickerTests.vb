''' <summary>
''' ProjectCodePicker on a shown form, used as a host would: codes added, typed and checked.
''' </summary>
Public Class ProjectCodePickerTests
    Implements IDisposable

    ''' <summary>
    ''' xUnit builds a new instance for each test, so every test starts with its own form and
    ''' picker, and Dispose closes them afterwards.
    ''' </summary>
    Private ReadOnly _form As New Form
    Private ReadOnly _picker As New ProjectCodePicker.ProjectCodePicker

    Public Sub New()
        _form.Controls.Add(_picker)
        ' Showing the form creates the window handles, so the picker behaves as it would on screen
        ' before items are added or text is typed.
        _form.Show()
        ' The four codes are the same in every test, and "N/A" among them is the code that the
        ' not-applicable tests check.
        _picker.AddItems(New List(Of String) From {"A100", "A200", "B100", "N/A"})
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        _form.Dispose()
    End Sub

    Private Function Shown() As List(Of String)
        ' Reads the rows the picker is listing right now, so after typing it returns only the rows
        ' that passed the filter.
        Return _picker.Items.Cast(Of ListViewItem).Select(Function(i) i.Text).ToList()
    End Function

    Private Sub Type(text As String)
        ' The search covers nested controls, and Single fails the test if the text box is missing
        ' or if the name matches more than one control.
        Dim box = _picker.Controls.Find("TextBox1", True).Single()
        box.Text = text
        ' Setting Text alone raises no key event, so the protected OnKeyUp is invoked by
        ' reflection to run the picker's type-ahead as a keystroke would.
        GetType(Control).GetMethod("OnKeyUp", Reflection.BindingFlags.Instance Or Reflection.BindingFlags.NonPublic).Invoke(box, {New KeyEventArgs(Keys.A)})
    End Sub

    <Fact>
    Public Sub TypeAheadKeepsCheckedCodesAndThoseStartingWithTheLastSegment()
        ' Lower-case "a" still matches A100 and A200, so the match ignores case.
        Type("a")
        Assert.Equal({"A100", "A200"}, Shown())
        Assert.True(_picker.IsFilter)

        ' B100 stays listed because it is already checked, A200 is kept because it starts with the
        ' last segment "a2", and both appear in the order the codes were added.
        Type("B100;a2")
        Assert.Equal({"A200", "B100"}, Shown())
        Assert.True(_picker.Selects("B100"))

        ' An empty last segment matches every code, so the whole list returns.
        Type("B100;")
        Assert.Equal({"A100", "A200", "B100", "N/A"}, Shown())
    End Sub

    <Fact>
    Public Sub AClickOnAFilteredRowChecksItAndTheFullListComesBack()
        Type("a2")
        ' a click on the row's text: the ListView selects the item, as Mono's does on a mouse down
        _picker.FindItem("A200").Selected = True
        ' Processes pending window messages so that whatever the selection queued runs before the
        ' asserts.
        Application.DoEvents()
        Assert.Equal("A200", _picker.Text)
        Assert.Equal({"A100", "A200", "B100", "N/A"}, Shown())
    End Sub

    <Fact>
    Public Sub NotApplicableShutsOutTheOtherCodes()
        _picker.FindItem("A100").Checked = True
        _picker.FindItem("B100").Checked = True
        Assert.Equal("A100;B100", _picker.Text)

        ' Checking N/A clears the codes checked before it.
        _picker.FindItem("N/A").Checked = True
        Assert.Equal("N/A", _picker.Text)
        Assert.False(_picker.FindItem("A100").Checked)

        ' Checking any other code clears N/A in turn.
        _picker.FindItem("A200").Checked = True
        Assert.Equal("A200", _picker.Text)
        Assert.False(_picker.Selects("N/A"))
    End Sub

    <Fact>
    Public Sub TextKeepsOnlyListedCodesAndNotApplicableWins()
        ' The unknown "zz" is dropped, and the text comes back in list order, not in the order it
        ' was typed.
        _picker.Text = "B100;zz;A100"
        Assert.Equal("A100;B100", _picker.Text)
        Assert.True(_picker.FindItem("B100").Checked)

        _picker.Text = "A100;N/A"
        Assert.Equal("N/A", _picker.Text)
        Assert.False(_picker.FindItem("A100").Checked)

        ' a code that an earlier listed code starts with
        _picker.AddItems(New List(Of String) From {"A100", "A10", "N/A"})
        ' The match is exact, so A100 is not checked along with A10.
        _picker.SetChecked("A10")
        Assert.Equal("A10", _picker.Text)
    End Sub
End Class
