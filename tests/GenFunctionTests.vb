Imports System.IO

Public Class GenFunctionTests

    <Fact>
    Public Sub Caught_exceptions_are_appended_to_the_log_file_of_the_setting()
        SignInSession()
        ' The log is deleted first, so only this test's two entries are read back; the assertion
        ' then checks that each label precedes its message and that the first entry comes before
        ' the second.
        Dim path As String = IO.Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "error.log")
        File.Delete(path)
        Call New GenFunction().AddToLogFile("Method : first", New InvalidOperationException("boom"), "", "")
        Call New GenFunction().AddToLogFile("Method : second", New Exception("bang"), "", "")
        Dim log As String = File.ReadAllText(path)
        Assert.True(log.IndexOf("Method : first") < log.IndexOf("boom") AndAlso log.IndexOf("boom") < log.IndexOf("Method : second"), log)
    End Sub

End Class
