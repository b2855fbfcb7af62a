Imports Microsoft.Office.Interop.Word
Imports Microsoft.Office.Tools.Ribbon

' The add-in keeps its state in Globals and the ribbon, so the tests run one at a time.
<Assembly: Xunit.CollectionBehavior(DisableTestParallelization:=True)>

''' <summary>Runs the add-in as a user does: text files opened in the example host, buttons clicked.</summary>
Friend Module Host
    Friend App As Application
    Friend Ribbon As RibbonBase

    ''' <summary>Opens a text file of these lines in a new Word, then starts the add-in.</summary>
    Friend Function Open(ParamArray lines As String()) As Document
        App = New Application()
        Dim d = App.Documents.Open(NewFile(lines))
        Ribbon = WordHost.Start(App)
        Return d
    End Function

    Friend Function NewFile(ParamArray lines As String()) As String
        Dim path = IO.Path.Combine(IO.Path.GetTempPath(), Guid.NewGuid().ToString("N") & ".txt")
        IO.File.WriteAllText(path, String.Join(vbLf, lines) & vbLf)
        Return path
    End Function

    ''' <summary>Selects [start, end) of the active document when start is given, then clicks.</summary>
    Friend Sub Click(label As String, Optional start As Integer = -1, Optional [end] As Integer = -1)
        If start >= 0 Then App.Selection.SetRange(start, Math.Max(start, [end]))
        WordHost.Click(Ribbon, label)
    End Sub

    ''' <summary>Clicks and answers its dialogs in order (see answer.sh); whether all were answered.</summary>
    Friend Function ClickAnswering(label As String, ParamArray answers As String()) As Boolean
        Dim script = IO.Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "answer.sh")
        Dim args = String.Join(" ", {script}.Concat(answers).Select(Function(a) """" & a & """"))
        Using p = Process.Start(New ProcessStartInfo("bash", args) With {.UseShellExecute = False, .RedirectStandardOutput = True})
            p.StandardOutput.ReadLine()
            Click(label)
            If p.WaitForExit(15000) Then Return p.ExitCode = 0
            p.Kill()
            Return False
        End Using
    End Function

    ''' <summary>The active document's paragraphs, without their marks.</summary>
    Friend Function Paragraphs() As String()
        Return App.ActiveDocument.Paragraphs.Select(Function(p) p.Range.Text.TrimEnd(ChrW(13), ChrW(7))).ToArray()
    End Function

    ''' <summary>A field as Word keeps it: code, result.</summary>
    Friend Function Field(code As String, result As String) As String
        Return ChrW(19) & code & ChrW(20) & result & ChrW(21)
    End Function
End Module
