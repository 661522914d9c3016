''' <summary>
''' The controls in use: ControlsExample serverUrl [user password]
''' shows a ProjectCodePicker, a SafeDataGridView with a CalendarCell column, and a button that logs
''' in to the server and opens PopupSelector on its Projects table lookup.
''' </summary>
Module Program
    ''' <summary>
    ''' Windows Forms needs a single-threaded apartment on its UI thread, so the attribute must stay
    ''' on Main.
    ''' </summary>
    <STAThread>
    Sub Main(args As String())
        Application.EnableVisualStyles()
        ' Missing arguments fall back one at a time: with only a URL given, both the user and the
        ' password default to "admin". Arguments after the third are ignored.
        Application.Run(New ExampleForm(If(args.Length > 0, args(0), "http://127.0.0.1:8080/"), If(args.Length > 1, args(1), "admin"), If(args.Length > 2, args(2), "admin")))
    End Sub
End Module

Public Class ExampleForm
    Inherits Form

    ''' <summary>
    ''' The connection settings are only kept here; nothing logs in until the button is pressed.
    ''' </summary>
    Private ReadOnly _url As String, _user As String, _password As String
    Private ReadOnly _picked As New Label With {.AutoSize = True, .Text = "Nothing picked yet"}
    Private ReadOnly _multiple As New CheckBox With {.Text = "Multiple choice", .AutoSize = True}

    Public Sub New(url As String, user As String, password As String)
        _url = url
        _user = user
        _password = password
        Text = "Controls example"
        Size = New Size(760, 560)

        Dim picker As New ProjectCodePicker.ProjectCodePicker With {.Dock = DockStyle.Top, .DropDownHeight = 130}
        ' The picker gets a fixed list of codes, so it works without any server connection.
        picker.AddItems(New List(Of String) From {"P-100", "P-200", "P-300", "Q-400", "N/A"})

        Dim grid As New SOLRIFEN.Interface.Control.SafeDataGridView With {.Dock = DockStyle.Fill}
        grid.Columns.Add(New DataGridViewTextBoxColumn With {.Name = "Task", .HeaderText = "Task"})
        grid.Columns.Add(New DataGridViewColumn(New SOLRIFEN.Interface.Control.CalendarCell()) With {.Name = "Due", .HeaderText = "Due date"})
        grid.Rows.Add("Draft the plan", Date.Today.AddDays(7))
        ' The second row's due date is an empty string, so the calendar column shows both a dated
        ' row and an undated one.
        grid.Rows.Add("Review the budget", "")

        Dim choose As New Button With {.Text = "Pick a project...", .AutoSize = True}
        AddHandler choose.Click, AddressOf PickProject
        Dim bottom As New FlowLayoutPanel With {.Dock = DockStyle.Bottom, .AutoSize = True}
        bottom.Controls.AddRange(New Control() {choose, _multiple, _picked})

        ' WinForms docks the last-added controls first, so the Fill grid goes in first. The bottom
        ' panel and the picker then take their edges, and the grid fills what is left instead of
        ' lying under them.
        Controls.Add(grid)
        Controls.Add(picker)
        Controls.Add(bottom)
    End Sub

    ''' <summary>
    ''' Each press logs in afresh with a new RDServer. A non-empty string from Login is the error
    ''' text; it is shown, and nothing else happens.
    ''' </summary>
    Private Sub PickProject(sender As Object, e As EventArgs)
        Dim srv As New RDServer(_url)
        Dim err = srv.Login(_user, _password)
        If err <> "" Then
            MessageBox.Show(err, "Log in")
            Return
        End If
        ' The last argument is the page size, as the selector tests show with 2. Using disposes
        ' the dialog even when it is cancelled.
        Using selector As New PopupSelector.PopupSelector(srv.GetLookupByName("Projects"), _multiple.Checked, 0, 3)
            If selector.ShowDialog(Me) = DialogResult.OK Then
                ' _SelectedRow holds indexes into _dt, where row 0 is the filter row. Each index
                ' is used as it stands to read Code and Name, and the pairs are joined with ", ".
                _picked.Text = "Picked: " & String.Join(", ", selector._SelectedRow.Select(Function(i) selector._dt.Rows(i)("Code") & " " & selector._dt.Rows(i)("Name")))
            End If
        End Using
    End Sub
End Class
