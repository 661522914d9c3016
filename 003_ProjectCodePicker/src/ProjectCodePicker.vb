''' <summary>
''' A multi-select picker that keeps a semicolon-separated text box, a checkable list of codes and
''' the Selects map of code to checked state in step. Selects holds the selection: AddItems seeds
''' it, typing (KeyUp) rewrites it and filters the list by prefix, and checking or clicking an item
''' goes through SelectItem, which writes it back to both the checks and the text. The refreshing
''' and _addingItems flags keep check changes made by the code itself from re-entering SelectItem.
''' "N/A" is exclusive: choosing it clears the other selections, and choosing another code clears
''' it.
''' </summary>
Public Class ProjectCodePicker
    Private _list As New List(Of String)
    Private _dropDownHeight As Long = 110
    ''' <summary>
    ''' True while the code itself rewrites checks or rebuilds the list; SelectItem and the
    ''' ItemChecked handler do nothing while it is set.
    ''' </summary>
    Dim refreshing As Boolean = False
    Dim _addingItems As Boolean = False
    Dim _NAProjectCode As String = "N/A"
    Public _rowIndex As Integer
    ''' <summary>
    ''' Keyed by exact code text. RebuildList, KeyUp and SelectItem index it directly by listed
    ''' codes, so each code in _list needs a key, which AddItems provides.
    ''' </summary>
    Public Property Selects As Dictionary(Of String, Boolean) = New Dictionary(Of String, Boolean)
    Public Property IsFilter As Boolean = False

    Public Overrides Property Text() As String
        Get
            Return GetText()
        End Get
        Set(ByVal value As String)
            SetText(value)
        End Set
    End Property
    ''' <summary>
    ''' Dropdown height and the N/A list's state are left as they are.
    ''' </summary>
    Public Sub Reset()
        Me.Items.Clear()
        _list.Clear()
        Selects.Clear()
        _addingItems = False
        refreshing = False
        IsFilter = False
        TextBox1.Text = String.Empty
    End Sub
    Public Sub New()

        ' This call is required by the designer.
        InitializeComponent()

        ' Add any initialization after the InitializeComponent() call.
        Me.Height = CInt(TextBox1.Height + _dropDownHeight)
        ' The text row is fixed at 26 pixels and the list row gets the dropdown height; with a
        ' 20-pixel text box and the default 110, the control is 130 high.
        TableLayoutPanel1.RowStyles.Item(TableLayoutPanel1.GetRow(TextBox1)).Height = 26
        TableLayoutPanel1.RowStyles.Item(TableLayoutPanel1.GetRow(ListView1)).Height = _dropDownHeight
    End Sub

    Private Sub ListView1_ItemChecked(sender As Object, e As ItemCheckedEventArgs) Handles ListView1.ItemChecked
        ' The unchecked states that AddItems sets never reach SelectItem.
        If _addingItems Then Return
        If Not refreshing Then
            Try
                SelectItem(e.Item, e.Item.Checked)
            Catch ex As Exception

            End Try
        End If
    End Sub

    ''' <summary>
    ''' Every code starts unchecked. Selects is not cleared, so keys from an earlier list stay in it
    ''' with their old values; a duplicate code is listed twice but has one key.
    ''' </summary>
    Public Sub AddItems(items As List(Of String))
        _addingItems = True
        _list.Clear()
        _list.AddRange(items)
        ListView1.SuspendLayout()
        ListView1.Items.Clear()
        For Each item As String In items
            Dim li = ListView1.Items.Add(item)
            li.Checked = False
            Selects(item) = li.Checked
        Next
        ListView1.ResumeLayout()
        TextBox1.Focus()
        _addingItems = False
    End Sub
    Public ReadOnly Property List() As List(Of String)
        Get
            Return _list
        End Get
    End Property
    Public Property DropDownHeight() As Long
        Get
            Return _dropDownHeight
        End Get
        Set(ByVal value As Long)
            _dropDownHeight = value
            Me.Height = CInt(TextBox1.Height + _dropDownHeight)
            TableLayoutPanel1.RowStyles.Item(TableLayoutPanel1.GetRow(TextBox1)).Height = 26
            TableLayoutPanel1.RowStyles.Item(TableLayoutPanel1.GetRow(ListView1)).Height = _dropDownHeight
            ListView1.Height = CInt(_dropDownHeight)
        End Set
    End Property

    Public ReadOnly Property Items() As ListView.ListViewItemCollection
        Get
            Return Me.ListView1.Items
        End Get
    End Property


    Public Sub SetChecked(item As String)
        ' A code with no listed item is ignored.
        Dim li = FindItem(item)
        If li IsNot Nothing Then li.Checked = True
        Me.ListView1.Refresh()
    End Sub

    ''' <summary>
    ''' Only the rows currently shown are searched, so a code hidden by the typing filter is not
    ''' found.
    ''' </summary>
    Public Function FindItem(item As String) As ListViewItem
        ' The first item whose whole text equals the code, ignoring case, or Nothing.
        Return Me.ListView1.Items.Cast(Of ListViewItem)().FirstOrDefault(Function(li) String.Equals(li.Text, item, StringComparison.OrdinalIgnoreCase))
    End Function

    ''' <summary>
    ''' Any piece merely containing "N/A" makes the result "N/A", so "A;XN/A" gives "N/A". Otherwise
    ''' pieces are kept in typed order if they exactly match a listed code, case-sensitively: with
    ''' codes A and B, "A;x;B" gives "A;B".
    ''' </summary>
    Public Function GetText() As String
        'choose N / A
        Dim result As String = ""
        Dim tempList As String() = TextBox1.Text.Split(New Char() {";"c})
        Dim isIN_A = False
        For Each item In tempList
            If item.Contains(_NAProjectCode) Then
                isIN_A = True
                Exit For
            End If
        Next
        If isIN_A Then
            result = _NAProjectCode
        Else
            result = String.Join(";", tempList.Where(Function(x) _list.Contains(x)).Select(Function(p) p))
        End If
        Return result
    End Function
    ''' <summary>
    ''' Only codes that already have a Selects key are selected; unknown ones are dropped. If any
    ''' piece is exactly "N/A", only N/A is selected, and its key is added if missing.
    ''' </summary>
    Public Sub SetText(value As String)
        '  select none
        For Each item As String In New List(Of String)(Me.Selects.Keys)
            Me.Selects(item) = False
        Next
        Dim tempList As String() = value.Split(New Char() {";"c})

        Dim isIN_A = tempList.Any(Function(x As String)
                                      Return x = _NAProjectCode
                                  End Function)
        If isIN_A Then
            Me.Selects(_NAProjectCode) = True
        Else
            For Each item In tempList
                If item <> _NAProjectCode Then
                    If Me.Selects.ContainsKey(item) Then
                        Me.Selects(item) = True
                    End If
                End If
            Next
        End If

        ' The check boxes follow Selects without going back through SelectItem.
        refreshing = True
        For Each item In ListView1.Items

            ' Rows with no Selects key end up unchecked.
            item.Checked = If(Selects.ContainsKey(item.Text), Selects(item.Text), False)

        Next
        refreshing = False
        ' The text is rebuilt in Selects' order, not the order given in value.
        Me.TextBox1.Text = String.Join(";", Me.Selects.Where(Function(pair) pair.Value).Select(Function(pair) pair.Key))
    End Sub

    ''' <summary>
    ''' After each key the text becomes the selection: pieces that exactly match a key are selected,
    ''' and all others are cleared. The last piece acts as a filter when it is non-blank and not an
    ''' exact code. For example, with codes ABC, ABD and XYZ, "XYZ;ab" selects XYZ and shows ABC,
    ''' ABD and XYZ.
    ''' </summary>
    Private Sub TextBox1_KeyUp(sender As Object, e As KeyEventArgs) Handles TextBox1.KeyUp
        refreshing = True
        Dim texts As String() = TextBox1.Text.Split(New Char() {";"c})
        For Each item In New List(Of String)(Me.Selects.Keys)
            Me.Selects(item) = False
        Next

        For Each item In texts
            If Selects.ContainsKey(item) Then
                Me.Selects(item) = True
            End If
        Next

        Dim matchText = texts.LastOrDefault()
        If Not String.IsNullOrWhiteSpace(matchText) AndAlso Not Me.Selects.ContainsKey(matchText) Then
            ' rebuild list
            ListView1.SuspendLayout()
            ListView1.Items.Clear()
            For Each item As String In _list
                ' N/A is left out of the filtered view, while selected codes stay visible whatever
                ' the prefix.
                If item <> _NAProjectCode Then
                    If Selects(item) OrElse item.ToUpper().StartsWith(matchText.ToUpper()) Then
                        Dim li = ListView1.Items.Add(item)
                        li.Checked = Selects(item)
                    End If
                End If

            Next
            ListView1.ResumeLayout()
            ' Tells the next SelectItem to restore the full list.
            IsFilter = True
        Else
            RebuildList()
        End If

        refreshing = False
    End Sub

    ''' <summary>
    ''' Selecting a row toggles its check, so a click on the text acts like a click on the box.
    ''' </summary>
    Private Sub ListView1_ItemSelectionChanged(sender As Object, e As ListViewItemSelectionChangedEventArgs) Handles ListView1.ItemSelectionChanged
        If e.IsSelected Then
            SelectItem(e.Item, Not e.Item.Checked)
        End If
    End Sub

    ''' <summary>
    ''' Unchecking each code here fires ItemChecked and goes through SelectItem before the text is
    ''' overwritten. This path does not set N/A in Selects.
    ''' </summary>
    Private Sub NAListView_ItemChecked(sender As Object, e As ItemCheckedEventArgs) Handles NAListView.ItemChecked
        If NAListView.FindItemWithText(_NAProjectCode).Checked = True Then
            For Each item As ListViewItem In ListView1.CheckedItems
                item.Checked = False
            Next
            TextBox1.Text = _NAProjectCode
            TextBox1.Enabled = False
            ListView1.Enabled = False
        Else
            ListView1.Enabled = True
            TextBox1.Text = ""
            TextBox1.Enabled = True

        End If
    End Sub

    Private Sub NAListView_MouseClick(sender As Object, e As MouseEventArgs) Handles NAListView.MouseClick
        ' Clears the highlight so only the check box shows the N/A state.
        NAListView.FindItemWithText(_NAProjectCode).Selected = False
    End Sub

    ''' <summary>
    ''' For example, with A selected and B not, checking B sets B, then rewrites all checks and
    ''' makes the text "A;B".
    ''' </summary>
    Private Sub SelectItem(item As ListViewItem, isSelect As Boolean)
        If refreshing Then Return
        refreshing = True
        If item.Text = _NAProjectCode Then
            For Each one As String In New List(Of String)(Me.Selects.Keys)
                Me.Selects(one) = False
            Next
        Else
            Me.Selects(_NAProjectCode) = False
        End If

        ' Adds the key if the code had none.
        Me.Selects(item.Text) = isSelect
        For Each item In ListView1.Items
            item.Checked = Me.Selects(item.Text)
        Next
        Me.TextBox1.Text = String.Join(";", Me.Selects.Where(Function(pair) pair.Value).Select(Function(pair) pair.Key))
        If IsFilter Then
            ' Rebuilt once the ListView has finished the selection change that led here; Mono's
            ' ListView goes on using the clicked item afterwards.
            BeginInvoke(New MethodInvoker(Sub()
                                              refreshing = True
                                              RebuildList()
                                              refreshing = False
                                          End Sub))
            ' Cleared now even though the rebuild runs later, so later selections do not queue
            ' more rebuilds.
            IsFilter = False
        End If

        refreshing = False
    End Sub

    ''' <summary>
    ''' Shows every code, including N/A if listed, with checks taken from Selects. Callers set
    ''' refreshing first so these checks do not reach SelectItem.
    ''' </summary>
    Private Sub RebuildList()
        ListView1.SuspendLayout()
        ListView1.Items.Clear()
        For Each item As String In _list
            Dim li = ListView1.Items.Add(item)
            li.Checked = Me.Selects(item)
        Next
        ListView1.ResumeLayout()
    End Sub
End Class
