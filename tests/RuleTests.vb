Imports Xunit

''' <summary>The rules that the jobs rest on: error paths of the testers and the control's answers.</summary>
Public Class RuleTests

    ''' <summary>A call that fails logs the control's GetLastError() text instead of its success line.</summary>
    Private Shared Sub AssertLogsError(ByVal t As FormDriver, ByVal button As String, ByVal success As String,
                                       Optional ByVal query As String = Nothing)
        Dim lines As String() = t.Click(button, query)
        ' The failing click must log one line, equal to the GetLastError() text read right after
        ' it.
        Assert.Equal({t.Control.GetLastError()}, lines)
        ' This also fails a last-error text equal to the success line.
        Assert.NotEqual(success, lines(0))
    End Sub

    <Theory, InlineData("testerPPC"), InlineData("Tester")>
    Public Sub FailuresLogTheErrorMessage(ByVal tester As String)
        Using t As New FormDriver(tester)
            ' No database has been created yet, so opening and deleting must both fail.
            AssertLogsError(t, "OpenBtn", "DB opened successfully")
            AssertLogsError(t, "DeleteBtn", "DB deleted successfully")
            t.CreateAndOpen()
            ' With the file already made and open, creating it again must fail.
            AssertLogsError(t, "CreateBtn", "DB created successfully")
            AssertLogsError(t, t.ExecuteButton, "ExecuteQuery() successful", "SELEC * FROM nowhere")
        End Using
    End Sub

    <Theory, InlineData("testerPPC"), InlineData("Tester")>
    Public Sub ShowAfterNoRowsLogsOnlyTheFields(ByVal tester As String)
        Using t As New FormDriver(tester)
            t.CreateAndOpen()
            t.Click(t.ExecuteButton, "CREATE TABLE t (a TEXT)")
            t.Click(t.ExecuteButton, "SELECT a FROM t")
            ' An empty table still yields the fields line, and no row lines follow it.
            Assert.Equal({"fields: [a] "}, t.Click("ShowBtn"))
        End Using
    End Sub

    <Fact>
    Public Sub ControlAnswersNoSuchOutsideTheResult()
        Using t As New FormDriver("Tester")
            t.CreateAndOpen()
            t.Click(t.ExecuteButton, "SELECT 'x' AS a, 'y' AS b")
            ' Field indexes start at 0, so 1 names the second column and 2 lies past both.
            Assert.Equal("b", t.Control.GetFieldName(1))
            Assert.Equal("NO_SUCH_FIELD", t.Control.GetFieldName(2))
            Assert.Equal("y", t.Control.GetData(0, 1))
            ' GetData takes row, then column; with one row and two columns, row 1 and column 2
            ' both fall outside.
            Assert.Equal("NO_SUCH_DATA", t.Control.GetData(1, 0))
            Assert.Equal("NO_SUCH_DATA", t.Control.GetData(0, 2))
        End Using
    End Sub
End Class
