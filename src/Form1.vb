''' <summary>
''' Speaks short phrases through Windows text-to-speech. Each of the twenty-four button handlers
''' creates its own SAPI SpVoice COM object from its ProgID and speaks one string with it. Buttons 1
''' to 23 each speak a fixed phrase, while Button24 first asks the user for a name. The handlers
''' share no state, so clicks can come in any order and each voice object exists only during one
''' click. Every call on the voice is late-bound through Object, which compiles only with Option
''' Strict Off.
''' </summary>
Public Class Form1
    ''' <summary>
    ''' This handler is empty, so nothing is prepared at startup and no voice object exists until a
    ''' button is clicked.
    ''' </summary>
    Private Sub Form1_Load(sender As Object, e As EventArgs) Handles MyBase.Load

    End Sub

    Private Sub Button1_Click(sender As Object, e As EventArgs) Handles Button1.Click
        ' A Dim with no As clause and no initializer gives an Object, the same type as the
        ' explicit declarations in the later handlers.
        Dim s
        ' CreateObject looks up the ProgID in the registry at run time. If SAPI is not registered
        ' there, it throws, and nothing is spoken.
        s = CreateObject("sapi.spvoice")
        ' Speak with its default flags is synchronous, so the UI thread waits until the phrase
        ' ends. Other clicks are not handled until then.
        s.speak("Hello.")
    End Sub

    Private Sub Button2_Click(sender As Object, e As EventArgs) Handles Button2.Click
        Dim s
        s = CreateObject("sapi.spvoice")
        s.speak("My name is Jeff.")
    End Sub

    Private Sub Button3_Click(sender As Object, e As EventArgs) Handles Button3.Click
        Dim s As Object
        s = CreateObject("sapi.spvoice")
        ' Speak here and speak above call the same COM method because VB ignores case when it
        ' resolves late-bound members.
        s.Speak("My name is Bram.")
    End Sub

    Private Sub Button4_Click(sender As Object, e As EventArgs) Handles Button4.Click
        Dim s As Object
        s = CreateObject("sapi.spvoice")
        s.Speak("My name is Oscar.")
    End Sub

    Private Sub Button5_Click(sender As Object, e As EventArgs) Handles Button5.Click
        Dim s As Object
        s = CreateObject("sapi.spvoice")
        s.Speak("My name is Mira.")
    End Sub

    Private Sub Button6_Click(sender As Object, e As EventArgs) Handles Button6.Click
        Dim s As Object
        s = CreateObject("sapi.spvoice")
        s.Speak("Fuck you!")
    End Sub

    Private Sub Button7_Click(sender As Object, e As EventArgs) Handles Button7.Click
        Dim s As Object
        s = CreateObject("sapi.spvoice")
        s.Speak("Ass hole.")
    End Sub

    Private Sub Button8_Click(sender As Object, e As EventArgs) Handles Button8.Click
        Dim s As Object
        s = CreateObject("sapi.spvoice")
        s.Speak("Ha. Ha. Ha. Ha.")
    End Sub

    Private Sub Button9_Click(sender As Object, e As EventArgs) Handles Button9.Click
        Dim s As Object
        s = CreateObject("sapi.spvoice")
        s.Speak("Kill me, please.")
    End Sub

    Private Sub Button10_Click(sender As Object, e As EventArgs) Handles Button10.Click
        Dim s As Object
        s = CreateObject("sapi.spvoice")
        s.Speak("Say hello to my little friend!")
    End Sub

    Private Sub Button11_Click(sender As Object, e As EventArgs) Handles Button11.Click
        Dim s As Object
        s = CreateObject("sapi.spvoice")
        s.Speak("Why?")
    End Sub

    Private Sub Button12_Click(sender As Object, e As EventArgs) Handles Button12.Click
        Dim s As Object
        s = CreateObject("sapi.spvoice")
        s.Speak("Just do it!")
    End Sub

    Private Sub Button13_Click(sender As Object, e As EventArgs) Handles Button13.Click
        Dim s As Object
        s = CreateObject("sapi.spvoice")
        s.Speak("Mr Robot Activated!")
    End Sub

    Private Sub Button14_Click(sender As Object, e As EventArgs) Handles Button14.Click
        Dim s As Object
        s = CreateObject("sapi.spvoice")
        s.Speak("I believe!!!")
    End Sub

    Private Sub Button15_Click(sender As Object, e As EventArgs) Handles Button15.Click
        Dim s As Object
        s = CreateObject("sapi.spvoice")
        s.Speak("Nope...")
    End Sub

    Private Sub Button16_Click(sender As Object, e As EventArgs) Handles Button16.Click
        Dim s As Object
        s = CreateObject("sapi.spvoice")
        s.Speak("Technoblade never dies...")
    End Sub

    Private Sub Button17_Click(sender As Object, e As EventArgs) Handles Button17.Click
        Dim s As Object
        s = CreateObject("sapi.spvoice")
        ' The engine reads the literal text, so the punctuation in these strings changes the
        ' pauses in the spoken output.
        s.Speak("R. I. P. . RIP.")
    End Sub

    Private Sub Button18_Click(sender As Object, e As EventArgs) Handles Button18.Click
        Dim s As Object
        s = CreateObject("sapi.spvoice")
        s.Speak("Minecraft!")
    End Sub

    Private Sub Button19_Click(sender As Object, e As EventArgs) Handles Button19.Click
        Dim s As Object
        s = CreateObject("sapi.spvoice")
        s.Speak("I will survive")
    End Sub

    Private Sub Button20_Click(sender As Object, e As EventArgs) Handles Button20.Click
        Dim s As Object
        s = CreateObject("sapi.spvoice")
        s.Speak("Insert hard rock music here...")
    End Sub

    Private Sub Button21_Click(sender As Object, e As EventArgs) Handles Button21.Click
        Dim s As Object
        s = CreateObject("sapi.spvoice")
        s.Speak("Remote")
    End Sub

    Private Sub Button22_Click(sender As Object, e As EventArgs) Handles Button22.Click
        Dim s As Object
        s = CreateObject("sapi.spvoice")
        s.Speak("Wub Wub")
    End Sub

    Private Sub Button23_Click(sender As Object, e As EventArgs) Handles Button23.Click
        Dim s As Object
        s = CreateObject("sapi.spvoice")
        s.Speak("Pim")
    End Sub

    Private Sub Button24_Click(sender As Object, e As EventArgs) Handles Button24.Click
        Dim s As Object
        ' The response is also an untyped Object. It holds whatever String InputBox returns.
        Dim response
        s = CreateObject("sapi.spvoice")
        ' InputBox returns an empty string when the user cancels or enters nothing. The speech
        ' still happens in that case, and the voice says only " is pro!".
        response = InputBox("What is your name?")
        ' The & operator converts the response to text and appends the suffix. For example,
        ' entering abc makes the voice say "abc is pro!".
        s.Speak(response & " is pro!")
    End Sub
End Class
