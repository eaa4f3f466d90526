' Drives a database control from buttons: it creates, deletes, opens and closes the file \test.db,
' runs the SQL typed in QueryText, and lists field names and rows read back from the control.
' Calls other than CloseDB return 0 on success. On any other value the control's GetLastError text
' is logged instead. All messages go to TextBox1 through fnAddMessage.
Imports LocalDBNETControlPPC

Public Class Form1

    ''' <summary>
    ''' Reassigns the whole text with the new line added at the end, so the log only grows.
    ''' </summary>
    Private Sub fnAddMessage(ByVal str As String)
        Me.TextBox1.Text = Me.TextBox1.Text + str + vbCrLf
    End Sub

    Private Sub CreateBtn_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CreateBtn.Click
        Dim nRes As Integer = 0

        ' The path is fixed; a nonzero result means failure.
        nRes = LocalDBControlPPC1.CreateDB("\test.db")
        If nRes = 0 Then
            fnAddMessage("DB created successfully")
        Else
            fnAddMessage(LocalDBControlPPC1.GetLastError())
        End If

    End Sub

    Private Sub DeleteBtn_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles DeleteBtn.Click
        Dim nRes As Integer = 0

        nRes = LocalDBControlPPC1.DeleteDB("\test.db")
        If nRes = 0 Then
            fnAddMessage("DB deleted successfully")
        Else
            fnAddMessage(LocalDBControlPPC1.GetLastError())
        End If

    End Sub

    Private Sub OpenBtn_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles OpenBtn.Click
        Dim nRes As Integer = 0

        nRes = LocalDBControlPPC1.OpenDB("\test.db")
        If nRes = 0 Then
            fnAddMessage("DB opened successfully")
        Else
            fnAddMessage(LocalDBControlPPC1.GetLastError())
        End If


    End Sub


    Private Sub CloseDB_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CloseDB.Click
        ' The result isn't checked, so "DB closed" is logged either way.
        LocalDBControlPPC1.CloseDB()
        fnAddMessage("DB closed")
    End Sub

    Private Sub ExecBtn_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ExecBtn.Click
        ' execute SQL query on QueryText.Text
        Dim nRes As Integer = 0
        nRes = LocalDBControlPPC1.ExecuteQuery(Me.QueryText.Text)
        If nRes = 0 Then
            fnAddMessage("ExecuteQuery() successful")
        Else
            fnAddMessage(LocalDBControlPPC1.GetLastError())
        End If

    End Sub

    Private Sub ShowBtn_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ShowBtn.Click

        Dim i As Integer, j As Integer
        Dim str As String = ""

        ' With 0 fields the loop never runs; fields id and name give "fields: [id] [name] ".
        For i = 0 To LocalDBControlPPC1.GetFieldCount() - 1
            str = str + "[" + LocalDBControlPPC1.GetFieldName(i) + "] "
        Next

        fnAddMessage("fields: " + str)
        str = ""

        ' GetData takes the row index first, then the field index; str is cleared after each row
        ' so every row gets its own line.
        For j = 0 To LocalDBControlPPC1.GetRowCount() - 1
            For i = 0 To LocalDBControlPPC1.GetFieldCount() - 1
                str = str + "[" + LocalDBControlPPC1.GetData(j, i) + "] "
            Next
            fnAddMessage("row: " + str)
            str = ""
        Next

    End Sub
End Class
