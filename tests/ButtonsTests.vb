''' <summary>
''' Tests drive Form1 and check the text its buttons pass to espeak-ng. The shared constructor puts
''' a script named espeak-ng first on PATH that appends each text to a temp file, and the per-test
''' constructor deletes that file so each test reads only its own speech. Timers act on the open
''' windows while the test itself is held up inside the running app or a button's click.
''' </summary>
Public Class ButtonsTests
    ' What the buttons hand to espeak-ng: a script put first on PATH writes each text as a line here.
    Private Shared ReadOnly spoken As String = Path.GetTempFileName()

    Shared Sub New()
        Dim bin = Directory.CreateDirectory(Path.Combine(Path.GetTempPath(), Path.GetRandomFileName())).FullName
        Dim script = Path.Combine(bin, "espeak-ng")
        ' The script copies stdin and then adds a newline, so each Speak call becomes one line of
        ' the file.
        File.WriteAllText(script, "#!/bin/sh" & vbLf & "cat >> '" & spoken & "'; echo >> '" & spoken & "'" & vbLf)
        Process.Start("chmod", "+x " & script).WaitForExit()
        ' The colon separator and the sh script both assume a Unix-style system.
        Environment.SetEnvironmentVariable("PATH", bin & ":" & Environment.GetEnvironmentVariable("PATH"))
    End Sub

    Public Sub New()
        File.Delete(spoken)
    End Sub

    <Fact>
    Public Sub StartOpensTheButtonsWindow()
        Dim title As String = Nothing, buttons = 0
        Dim look As New Timer With {.Interval = 500}
        AddHandler look.Tick, Sub()
                                  look.Stop()
                                  Dim main = Application.OpenForms(0)
                                  title = main.Text
                                  buttons = main.Controls.OfType(Of Button)().Count()
                                  main.Close()
                              End Sub
        look.Start()
        ' Running the entry point only returns once the main window closes, which the timer's tick
        ' does after reading it.
        GetType(Form1).Assembly.EntryPoint.Invoke(Nothing, {New String() {}})
        Assert.Equal("Buttons", title)
        Assert.Equal(24, buttons)
    End Sub

    <Fact>
    Public Sub PhraseButtonsSpeakTheirOwnPhrases()
        Using form As New Form1
            form.Show()
            For n = 1 To 23
                CType(form.Controls("Button" & n), Button).PerformClick()
            Next
        End Using
        Dim said = File.ReadAllLines(spoken)
        Assert.Equal(23, said.Length)
        ' 23 distinct lines means no two phrase buttons speak the same phrase.
        Assert.Equal(23, said.Distinct().Count())
        Assert.Equal("Hello.", said(0))
    End Sub

    <Fact>
    Public Sub IsProSpeaksTheNameTypedIn()
        Dim answer As New Timer With {.Interval = 500}
        AddHandler answer.Tick, Sub()
                                    Dim box = Application.OpenForms.OfType(Of Form)().FirstOrDefault(Function(f) f.AcceptButton IsNot Nothing)
                                    ' The timer keeps ticking until a window with an AcceptButton
                                    ' appears, then types the name and accepts once.
                                    If box Is Nothing Then Return
                                    answer.Stop()
                                    box.Controls.OfType(Of TextBox)().Single().Text = "Ann"
                                    box.AcceptButton.PerformClick()
                                End Sub
        Using form As New Form1
            form.Show()
            answer.Start()
            CType(form.Controls("Button24"), Button).PerformClick()
        End Using
        Assert.Equal({"Ann is pro!"}, File.ReadAllLines(spoken))
    End Sub
End Class
