Imports System.Windows.Forms
Imports LocalDBNETControlPPC

''' <summary>
''' Drives one tester's Form1 as a user does: types into QueryText, clicks a button by its name and
''' reads the lines that the click logged in TextBox1. Disposing it closes the database, closes the
''' form and removes the database file the tester uses.
''' </summary>
Friend Class FormDriver
    Implements IDisposable

    Public ReadOnly Form As Form
    Public ReadOnly ExecuteButton As String
    Public ReadOnly CloseButton As String
    Public ReadOnly DbFile As String
    Public ReadOnly Control As LocalDBControlPPC

    Public Sub New(ByVal tester As String)
        If tester = "Tester" Then
            Form = New Global.Tester.Form1()
            ExecuteButton = "ExecuteBtn"
            CloseButton = "CloseBtn"
            DbFile = "c:\test.db"
            Control = Form.Controls("LocalDBControl1")
        Else
            Form = New Global.testerPPC.Form1()
            ExecuteButton = "ExecBtn"
            CloseButton = "CloseDB"
            DbFile = "\test.db"
            Control = Form.Controls("LocalDBControlPPC1")
        End If
        Form.Show()
    End Sub

    Public Function Click(ByVal button As String, Optional ByVal query As String = Nothing) As String()
        Dim log As Control = Form.Controls("TextBox1")
        Dim before As Integer = log.Text.Length

        If query IsNot Nothing Then Form.Controls("QueryText").Text = query
        CType(Form.Controls(button), Button).PerformClick()
        Return log.Text.Substring(before).Split(New String() {vbCrLf}, StringSplitOptions.RemoveEmptyEntries)
    End Function

    Public Sub CreateAndOpen()
        Click("CreateBtn")
        Click("OpenBtn")
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        Click(CloseButton)
        Form.Dispose()
        IO.File.Delete(DbFile)
    End Sub
End Class
