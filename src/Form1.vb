' Keeps a list of file paths in ListBox1 and saves it to AppDelayer.cfg in the user's roaming
' application data folder, one path per line. Load reads the file back into the list. The add and
' remove buttons change only the list in memory. Button1 writes the list to the file, then adds or
' removes the current user's Run registry value, and then closes the form.
Imports System
Imports System.IO
Imports Microsoft.Win32
Public Class Form1

#Region "Dichiarazione variabili e costanti"

    Private Const APP_NAME As String = "AppDelayer"
    Private Const SECTION_NAME As String = "Elementi"

    ''' <summary>
    ''' Both Load and Button1 build the config file path by joining this folder, a backslash,
    ''' APP_NAME and ".cfg".
    ''' </summary>
    Private appData As String = System.Environment.GetFolderPath(System.Environment.SpecialFolder.ApplicationData)

#End Region

#Region "Button3 - Click"

    Private Sub Button3_Click(sender As Object, e As EventArgs) Handles Button3.Click

        Using ofd As New OpenFileDialog()
            If ofd.ShowDialog() = System.Windows.Forms.DialogResult.OK Then
                ListBox1.Items.Add(ofd.FileName)
            End If
        End Using
    End Sub

#End Region

#Region "Button4 - Click"

    Private Sub Button4_Click(sender As Object, e As EventArgs) Handles Button4.Click

        ' Walking backwards keeps the indices still to be checked valid after RemoveAt; with items
        ' 1 and 2 selected out of 0–2, item 2 is removed first and item 1 keeps its index.
        For i As Integer = ListBox1.Items.Count - 1 To 0 Step -1
            If ListBox1.GetSelected(i) Then
                ListBox1.Items.RemoveAt(i)
            End If
        Next

    End Sub

#End Region

#Region "Form1 - Load"

    Private Sub Form1_Load(sender As Object, e As EventArgs) Handles MyBase.Load

        'Verifico l'esistenza del file che dovrebbe contenere i dati inseriti in precedenza
        If File.Exists(appData & "\" & APP_NAME & ".cfg") Then

            'Apro il file
            Dim file_read As New StreamReader(appData & "\" & APP_NAME & ".cfg")
            Dim line As String

            'Leggo ogni riga fino al termine
            While Not file_read.Peek = -1
                line = file_read.ReadLine
                ListBox1.Items.Add(line)

            End While

            file_read.Close()

        End If


    End Sub

#End Region

#Region "Button1 - Click"

    Private Sub Button1_Click(sender As Object, e As EventArgs) Handles Button1.Click

        'Apro il file che conterrà i dati
        Dim file As New StreamWriter(appData & "\" & APP_NAME & ".cfg")

        'Scrivo i dati nel file
        Dim i As Integer
        ' The StreamWriter overwrites the file, so it ends up holding exactly the current items in
        ' the order that Load reads them back.
        For i = 0 To ListBox1.Items.Count - 1
            file.WriteLine(ListBox1.Items(i))
        Next

        'Chiudo il file
        file.Close()

        ' The list has already been saved, so any registry error here only shows the message and
        ' the form still closes.
        Try
            If WindowsStart.Checked Then
                'Aggiungo la chiave di registro per permettere a AppDelayer di essere avviata all'avvio di Windows
                Dim registro As RegistryKey = Registry.CurrentUser.OpenSubKey("SOFTWARE\Microsoft\Windows\CurrentVersion\Run", True)
                ' Only the root C:\ is treated as already ending in a backslash, so only there is
                ' the separator left out before the exe name.
                If Application.StartupPath <> "C:\" Then
                    Dim appPath As String = Application.StartupPath & "\AppDelayer.exe"
                    registro.SetValue(APP_NAME, appPath)
                    registro.Close()
                Else
                    Dim appPath As String = Application.StartupPath & "AppDelayer.exe"
                    registro.SetValue(APP_NAME, appPath)
                    registro.Close()
                End If
            Else
                Dim registro As RegistryKey = Registry.CurrentUser.OpenSubKey("Software\Microsoft\Windows\CurrentVersion\Run", True)
                ' Passing False means no exception is raised when the value is absent.
                registro.DeleteValue(APP_NAME, False)
                registro.Close()
            End If
        Catch ex As Exception
            MsgBox("Per permettere ad AppDelayer di essere eseguita all'avvio di Windows, riavviare questa applicazione come Amministratore")
        End Try


        'Chiudo l'applicazione
        Close()

    End Sub

#End Region

End Class
