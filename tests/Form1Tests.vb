Imports System.IO
Imports Microsoft.Win32

Public Class Form1Tests

    ''' <summary>
    ''' The real per-user settings file in roaming AppData, so these tests overwrite whatever the
    ''' installed program has stored there.
    ''' </summary>
    Private ReadOnly cfg As String = Path.Combine(Environment.GetFolderPath(Environment.SpecialFolder.ApplicationData), "AppDelayer.cfg")

    ' A Form1 as the program makes it, shown over a cfg file of these lines (none: no cfg file).
    Private Function ShowForm(ParamArray lines As String()) As Form1
        Directory.CreateDirectory(Path.GetDirectoryName(cfg))
        ' The no-line case deletes the file, so Form1 starts with no saved entries; File.Delete
        ' does not throw if the file is already gone.
        If lines.Length = 0 Then File.Delete(cfg) Else File.WriteAllLines(cfg, lines)
        Dim form As New Form1()
        form.Show()
        Return form
    End Function

    Private Function Items(form As Form1) As String()
        Return CType(form.Controls("ListBox1"), ListBox).Items.Cast(Of String)().ToArray()
    End Function

    Private Sub Click(form As Form1, button As String)
        CType(form.Controls(button), Button).PerformClick()
    End Sub

    ' Clicks Aggiungi and answers its OpenFileDialog with this file name, or cancels it (Nothing).
    Private Sub Aggiungi(form As Form1, fileName As String)
        ' Clicking Button3 blocks until its modal dialog closes, so this timer, started first,
        ' polls every 100 ms and drives the dialog while it is open.
        Dim timer As New Timer With {.Interval = 100}
        AddHandler timer.Tick,
            Sub()
                ' The dialog is taken to be any open form that is not a Form1.
                Dim dialog = Application.OpenForms.Cast(Of Form)().FirstOrDefault(Function(f) Not TypeOf f Is Form1)
                If dialog Is Nothing Then Return
                ' Stopping first keeps later ticks from acting on another dialog.
                timer.Stop()
                Dim controls = dialog.Controls.Cast(Of Control)()
                ' The file name box is found as the editable (DropDown) combo box, and the buttons
                ' are found by their English captions.
                If fileName IsNot Nothing Then controls.OfType(Of ComboBox)().First(Function(c) c.DropDownStyle = ComboBoxStyle.DropDown).Text = fileName
                controls.OfType(Of Button)().First(Function(b) b.Text = If(fileName Is Nothing, "Cancel", "Open")).PerformClick()
            End Sub
        timer.Start()
        Click(form, "Button3")
    End Sub

    Private Function RunValue() As Object
        ' GetValue returns Nothing when the value is absent, which the last test relies on.
        Return Registry.CurrentUser.OpenSubKey("Software\Microsoft\Windows\CurrentVersion\Run").GetValue("AppDelayer")
    End Function

    <Fact>
    Public Sub LoadShowsTheCfgLinesInOrder()
        Assert.Equal({"C:\a.exe", "/usr/bin/b"}, Items(ShowForm("C:\a.exe", "/usr/bin/b")))
        Assert.Empty(Items(ShowForm()))
    End Sub

    <Fact>
    Public Sub AggiungiAppendsTheChosenFile()
        ' For example, AppData\AppDelayer.cfg.exe, created empty so the dialog accepts an existing
        ' file.
        Dim chosen = cfg & ".exe"
        File.WriteAllText(chosen, "")
        Dim form = ShowForm("first")
        Aggiungi(form, chosen)
        Assert.Equal({"first", chosen}, Items(form))
        ' Cancelling must leave the list unchanged.
        Aggiungi(form, Nothing)
        Assert.Equal({"first", chosen}, Items(form))
    End Sub

    <Fact>
    Public Sub RimuoviRemovesTheSelectedEntries()
        Dim form = ShowForm("a", "b", "c")
        Dim list = CType(form.Controls("ListBox1"), ListBox)
        list.SelectedIndex = 1
        Click(form, "Button4")
        Assert.Equal({"a", "c"}, Items(form))
        ' With nothing selected, Button4 removes nothing.
        list.ClearSelected()
        Click(form, "Button4")
        Assert.Equal({"a", "c"}, Items(form))
    End Sub

    <Fact>
    Public Sub OkSavesTheListAndTheRunValue()
        Dim form = ShowForm("a", "b")
        Click(form, "Button1")
        Assert.Equal({"a", "b"}, File.ReadAllLines(cfg))
        Assert.Equal(Application.StartupPath & "\AppDelayer.exe", RunValue())
        Assert.True(form.IsDisposed)

        form = ShowForm()
        ' Unchecking WindowsStart before OK must leave no Run value.
        CType(form.Controls("WindowsStart"), CheckBox).Checked = False
        Click(form, "Button1")
        Assert.Null(RunValue())
    End Sub
End Class
