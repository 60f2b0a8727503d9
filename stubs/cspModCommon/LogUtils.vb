' Stand-in for the maker's cspModCommon.LogUtils: writes a line of text to the program's log file (Log/yyyyMMdd.log beside the program).
Namespace cspModCommon
    Public Class LogUtils
        Public Shared Sub Save(text As String)
            Try
                Dim dir = IO.Path.Combine(modCommon.BasePath, "Log")
                IO.Directory.CreateDirectory(dir)
                IO.File.AppendAllText(IO.Path.Combine(dir, Date.Now.ToString("yyyyMMdd") & ".log"), $"{Date.Now:HH:mm:ss} {text}{Environment.NewLine}")
            Catch ex As IO.IOException
            End Try
        End Sub
    End Class
End Namespace
