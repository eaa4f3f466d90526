''' <summary>
''' A test form whose buttons drive LocalDBControl1 against one database file at a fixed path:
''' create, delete, open and close it, run the text in QueryText, and display results. Every handler
''' that checks a result treats a return of 0 as success and otherwise logs the control's
''' GetLastError text. All output goes through fnAddMessage into TextBox1. ShowBtn reads field names
''' and cell data back from the control, so it shows whatever result the control holds at that
''' moment.
''' </summary>
Public Class Form1

    Private Sub fnAddMessage(ByVal str As String)
        ' Appends rather than replaces, so the text box keeps a running log, each entry ending in
        ' a line break.
        TextBox1.Text = TextBox1.Text & str & vbNewLine
    End Sub

    Private Sub Create_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CreateBtn.Click
        'create a DB file
        Dim nResult As Integer

        ' Create, Delete and Open all use this same hard-coded path.
        nResult = LocalDBControl1.CreateDB("c:\test.db")
        If nResult = 0 Then
            fnAddMessage("DB created successfully")
        Else
            fnAddMessage(LocalDBControl1.GetLastError())
        End If
    End Sub

    Private Sub DeleteBtn_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles DeleteBtn.Click
        'deletes a DB file from disk
        Dim nResult As Integer

        nResult = LocalDBControl1.DeleteDB("c:\test.db")
        If nResult = 0 Then
            fnAddMessage("DB deleted successfully")
        Else
            fnAddMessage(LocalDBControl1.GetLastError())
        End If
    End Sub


    Private Sub OpenBtn_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles OpenBtn.Click
        'opens a DB file
        Dim nResult As Integer

        nResult = LocalDBControl1.OpenDB("c:\test.db")
        If nResult = 0 Then
            fnAddMessage("DB opened successfully")
        Else
            fnAddMessage(LocalDBControl1.GetLastError())
        End If
    End Sub

    Private Sub CloseBtn_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CloseBtn.Click
        'close DB file
        LocalDBControl1.CloseDB()
        fnAddMessage("DB closed")
    End Sub


    Private Sub ExecuteBtn_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ExecuteBtn.Click
        Dim nResult As Integer

        'execute a query (SELECT, CREATE, DROP, DELETE, UPDATE)
        nResult = LocalDBControl1.ExecuteQuery(QueryText.Text)
        If nResult = 0 Then
            fnAddMessage("ExecuteQuery() successful")
        Else
            fnAddMessage(LocalDBControl1.GetLastError())
        End If
    End Sub

    Private Sub ShowBtn_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ShowBtn.Click
        Dim row, col As Integer
        Dim sData, sFieldName, sMessage As String

        'build list of fieldnames
        sMessage = ""
        ' Field names go on one line, so two fields named id and name give "fields: [id] [name] ".
        For col = 0 To LocalDBControl1.GetFieldCount - 1
            sFieldName = LocalDBControl1.GetFieldName(col)
            sMessage = sMessage & "[" & sFieldName & "] "
        Next

        'show fieldnames on message area
        fnAddMessage("fields: " & sMessage)


        'build row data
        sMessage = ""
        ' Rows and columns are zero-based, so a result of 2 rows and 3 fields makes 6 GetData
        ' calls and logs two "row:" lines.
        For row = 0 To LocalDBControl1.GetRowCount - 1
            For col = 0 To LocalDBControl1.GetFieldCount - 1
                ' GetData takes the row index first and the column index second.
                sData = LocalDBControl1.GetData(row, col)

                'build message
                sMessage = sMessage & "[" & sData & "] "
            Next

            'show on message area
            fnAddMessage("row: " & sMessage)

            'reset message for next row
            sMessage = ""
        Next
    End Sub

End Class
