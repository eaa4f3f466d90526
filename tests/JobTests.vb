Imports Xunit

''' <summary>One test a job of ../shared/JOBS.md, each run on both testers' forms.</summary>
Public Class JobTests

    ''' <summary>
    ''' Every theory runs once per tester form, and disposing the driver at End Using closes the
    ''' database and deletes its file.
    ''' </summary>
    <Theory, InlineData("testerPPC"), InlineData("Tester")>
    Public Sub CreateDB(ByVal tester As String)
        Using t As New FormDriver(tester)
            ' Click returns just the lines this click appended to the log, with empty entries
            ' dropped, so exactly one message is expected.
            Assert.Equal({"DB created successfully"}, t.Click("CreateBtn"))
            Assert.True(IO.File.Exists(t.DbFile))
        End Using
    End Sub

    <Theory, InlineData("testerPPC"), InlineData("Tester")>
    Public Sub OpenDB(ByVal tester As String)
        Using t As New FormDriver(tester)
            ' Opening needs the file that create makes.
            t.Click("CreateBtn")
            Assert.Equal({"DB opened successfully"}, t.Click("OpenBtn"))
        End Using
    End Sub

    <Theory, InlineData("testerPPC"), InlineData("Tester")>
    Public Sub ExecuteQuery(ByVal tester As String)
        Using t As New FormDriver(tester)
            t.CreateAndOpen()
            ' The execute button's name differs between the two forms, so the driver's field
            ' supplies it.
            Assert.Equal({"ExecuteQuery() successful"}, t.Click(t.ExecuteButton, "CREATE TABLE t (a TEXT, b INTEGER)"))
        End Using
    End Sub

    <Theory, InlineData("testerPPC"), InlineData("Tester")>
    Public Sub ShowResults(ByVal tester As String)
        Using t As New FormDriver(tester)
            t.CreateAndOpen()
            t.Click(t.ExecuteButton, "CREATE TABLE t (a TEXT, b INTEGER)")
            t.Click(t.ExecuteButton, "INSERT INTO t VALUES ('x', 1), ('y', NULL)")
            t.Click(t.ExecuteButton, "SELECT a, b FROM t ORDER BY a")
            ' Show logs a fields line, then a row line per row in ORDER BY order, each value
            ' bracketed with a trailing space; row y's NULL shows as empty brackets.
            Assert.Equal({"fields: [a] [b] ", "row: [x] [1] ", "row: [y] [] "}, t.Click("ShowBtn"))
        End Using
    End Sub

    <Theory, InlineData("testerPPC"), InlineData("Tester")>
    Public Sub CloseDB(ByVal tester As String)
        Using t As New FormDriver(tester)
            t.CreateAndOpen()
            Assert.Equal({"DB closed"}, t.Click(t.CloseButton))
            ' Once closed, execute must not log success; the error text itself is not checked.
            Assert.NotEqual({"ExecuteQuery() successful"}, t.Click(t.ExecuteButton, "SELECT 1"))
        End Using
    End Sub

    <Theory, InlineData("testerPPC"), InlineData("Tester")>
    Public Sub DeleteDB(ByVal tester As String)
        Using t As New FormDriver(tester)
            t.Click("CreateBtn")
            Assert.Equal({"DB deleted successfully"}, t.Click("DeleteBtn"))
            Assert.False(IO.File.Exists(t.DbFile))
        End Using
    End Sub
End Class
