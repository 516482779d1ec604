''' <summary>
''' Drives Form1 as the program shows it. Module1's counters are shared, so each test starts
''' from a known state, and each closes what it opened; xunit runs the tests of one class one at
''' a time.
''' </summary>
Public Class FormTests
    Implements IDisposable

    ''' <summary>
    ''' Runs after every test. It closes each form the test left open, so the next test starts with
    ''' only the forms it opens itself.
    ''' </summary>
    Public Sub Dispose() Implements IDisposable.Dispose
        ' The forms are copied to a list first because closing a form removes it from
        ' Application.OpenForms while the loop is still running.
        For Each offen As Form In Application.OpenForms.Cast(Of Form).ToList()
            offen.Close()
        Next
        ' Lets the queued close messages run before the next test creates its own Form1.
        Application.DoEvents()
    End Sub

    ''' <summary>
    ''' Assigns the four shared counters and only then creates and shows Form1. Missing arguments
    ''' count as 0, so Start() sets all four to 0, and Start(1, 0, 1) sets wahl=1, wahl1=0, wahl2=1,
    ''' wahl3=0.
    ''' </summary>
    Private Function Start(ByVal ParamArray counters() As Byte) As Form1
        ' Resizes to exactly four elements. Extra arguments are dropped, and missing ones are
        ' filled with zeros.
        ReDim Preserve counters(3)
        wahl = counters(0) : wahl1 = counters(1) : wahl2 = counters(2) : wahl3 = counters(3)
        Dim f As New Form1
        f.Show()
        Return f
    End Function

    ''' <summary>
    ''' Looks the button up by name among the form's direct controls. DoEvents lets the click's
    ''' follow-up messages run before the caller asserts anything.
    ''' </summary>
    Private Sub Klick(ByVal f As Form, ByVal name As String)
        CType(f.Controls(name), Button).PerformClick()
        Application.DoEvents()
    End Sub

    ''' <summary>
    ''' Returns Nothing if clicking CodeErscheinung did not open a form named Form2.
    ''' </summary>
    Private Function Code(ByVal f As Form1) As Form
        Klick(f, "CodeErscheinung")
        Return Application.OpenForms("Form2")
    End Function

    Private Function Farbe(ByVal bild As Image) As Color
        Return CType(bild, Bitmap).GetPixel(2, 2)
    End Function

    ''' <summary>
    ''' Allows up to 8 either way per channel. CInt makes the subtraction Integer, because Byte
    ''' minus Byte would overflow below zero, for example 250 - 255.
    ''' </summary>
    Private Sub AehnlicheFarbe(ByVal erwartet As Color, ByVal ist As Color)
        Assert.InRange(ist.R - CInt(erwartet.R), -8, 8)
        Assert.InRange(ist.G - CInt(erwartet.G), -8, 8)
        Assert.InRange(ist.B - CInt(erwartet.B), -8, 8)
    End Sub

    <Fact>
    Public Sub StartUndEnde()
        Dim exe = IO.Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "WindowsApplication1.exe")
        ' Starts the built program under mono as a separate process, so it can be driven through
        ' its real windows.
        Dim programm = Process.Start("mono", """" & exe & """")
        Try
            Dim suche = Process.Start("xdotool", "search --sync --onlyvisible --name ^Hallo$")
            Assert.True(suche.WaitForExit(60000), "kein Fenster Hallo")
            ' %1 stands for the first window found by the search. The click lands 5 pixels into
            ' the window titled exactly Ende.
            Process.Start("xdotool", "search --sync --onlyvisible --name ^Ende$ mousemove --window %1 5 5 click 1").WaitForExit(10000)
            Assert.True(programm.WaitForExit(20000), "Ende beendet das Programm nicht")
        Finally
            ' Ensures a hung program is killed even when an assertion above fails.
            If Not programm.HasExited Then programm.Kill()
        End Try
    End Sub

    <Fact>
    Public Sub Erscheinung()
        Dim f = Start()
        Dim stile = {FormBorderStyle.None, FormBorderStyle.Fixed3D, FormBorderStyle.FixedSingle, FormBorderStyle.FixedDialog,
                     FormBorderStyle.Sizable, FormBorderStyle.FixedToolWindow, FormBorderStyle.SizableToolWindow}
        ' Each click of Button1 is expected to move to the next style in this order. The None
        ' style is shown in lowercase as "none".
        For Each stil In stile
            Klick(f, "Button1")
            Assert.Equal(stil, f.FormBorderStyle)
            Assert.Equal("FormBorderStyle=" & stil.ToString().Replace("None", "none"), f.Controls("Button1").Text)
        Next
        ' Clicking again past the last style is expected to leave the form on SizableToolWindow.
        Klick(f, "Button1")
        Assert.Equal(FormBorderStyle.SizableToolWindow, f.FormBorderStyle)
        Assert.Equal("FormBorderStyle=SizableToolWindow", f.Controls("Button1").Text)
    End Sub

    <Fact>
    Public Sub Position()
        Dim f = Start()
        For Each punkt In {New Point(0, 0), New Point(500, 500), New Point(1000, 1000)}
            ' The style is reset to None before each click, so the check that Button2 sets Sizable
            ' proves something on every round.
            f.FormBorderStyle = FormBorderStyle.None
            Klick(f, "Button2")
            Assert.Equal(punkt, f.Location)
            Assert.Equal(punkt.X & ", " & punkt.Y, f.Text)
            Assert.Equal(FormBorderStyle.Sizable, f.FormBorderStyle)
        Next
    End Sub

    <Fact>
    Public Sub Groesse()
        Dim f = Start()
        For Each masse In {New Size(300, 250), New Size(600, 400), New Size(200, 250)}
            f.FormBorderStyle = FormBorderStyle.None
            Klick(f, "Button3")
            Assert.Equal(masse, f.Size)
            ' The title is expected to have two spaces before "Höhe".
            Assert.Equal("Breite " & masse.Width & "  Höhe " & masse.Height, f.Text)
            Assert.Equal(FormBorderStyle.Sizable, f.FormBorderStyle)
        Next
    End Sub

    <Fact>
    Public Sub TitelUndIcon()
        Dim f = Start()
        AehnlicheFarbe(Color.FromArgb(&H80, &HC0, &HFF), Farbe(f.BackgroundImage))
        Dim schritte = {"Banner1.jpg", "syvizo2.png", "twitter.png"}
        Dim farben = {Color.FromArgb(&HFF, &H40, &H40), Color.FromArgb(&H40, &HC0, &H40), Color.FromArgb(&HFF, &HC0, 0)}
        For i = 0 To 2
            Klick(f, "Button4")
            Assert.Equal(schritte(i), f.Text)
            AehnlicheFarbe(farben(i), Farbe(f.BackgroundImage))
        Next
        ' Opening and closing the Code form is expected to restart the Button4 sequence at its
        ' first title.
        Code(f).Close()
        Klick(f, "Button4")
        Assert.Equal("Banner1.jpg", f.Text)
    End Sub

    <Fact>
    Public Sub CodeZeigtAuszugUndSchliesstSich()
        Dim f = Start()
        Dim ganz = Code(f)
        ' With all counters at 0, the Code form shows form.rtf in full.
        Assert.Equal(IO.File.ReadAllText(curdir & "/form.rtf"), ganz.Controls("RichTextBox1").Text)
        ganz.Close()

        ' One Button2 click is expected to narrow the listing to Form1_Load and Button2_Click.
        Klick(f, "Button2")
        f.Focus()
        Dim form2 = Code(f)
        Assert.Equal("Code", form2.Text)
        Assert.Equal(New Point(270, 0), form2.Location)
        Dim auszug = form2.Controls("RichTextBox1").Text
        Assert.StartsWith("Public Class Form1", auszug)
        Assert.Contains("Sub Form1_Load", auszug)
        Assert.Contains("Sub Button2_Click", auszug)
        Assert.DoesNotContain("Sub Button1_Click", auszug)
        Assert.EndsWith("End Class", auszug.TrimEnd())

        ' Moving focus into the Code form and then back to Form1 is expected to dispose the Code
        ' form.
        form2.Controls("RichTextBox1").Focus()
        Application.DoEvents()
        f.Controls("Button1").Focus()
        Application.DoEvents()
        Assert.True(form2.IsDisposed)
    End Sub

    <Fact>
    Public Sub SpaetererZaehlerGewinnt()
        ' Both wahl and wahl2 are 1. The excerpt is expected to show Button3_Click and not
        ' Button1_Click.
        Dim auszug = Code(Start(1, 0, 1)).Controls("RichTextBox1").Text
        Assert.Contains("Sub Button3_Click", auszug)
        Assert.DoesNotContain("Sub Button1_Click", auszug)
    End Sub

    <Theory>
    <InlineData(0, "Button1_Click")>
    <InlineData(2, "Button3_Click")>
    <InlineData(3, "Button4_Click")>
    Public Sub AuszugHaeltDieGanzeProzedur(ByVal zaehler As Integer, ByVal prozedur As String)
        Dim counters(3) As Byte
        ' Sets only one counter. Index 0 maps to Button1_Click, 2 to Button3_Click and 3 to
        ' Button4_Click.
        counters(zaehler) = 1
        Dim auszug = Code(Start(counters)).Controls("RichTextBox1").Text
        Dim anfang = auszug.IndexOf("Private Sub " & prozedur)
        ' Requires the match to be after index 0, since the excerpt itself starts with "Public
        ' Class Form1". An index of -1 means the procedure is missing.
        Assert.True(anfang > 0, prozedur & " fehlt")
        ' Takes the text from the procedure's start up to its first following End Sub. If there is
        ' no End Sub, the length is negative and Substring throws.
        Dim rumpf = auszug.Substring(anfang, auszug.IndexOf("End Sub", anfang) - anfang)
        Assert.Contains("Select Case", rumpf)
        Assert.Contains("End Select", rumpf)
        Assert.Contains("Me.Refresh()", rumpf)
        Assert.EndsWith("End Class", auszug.TrimEnd())
    End Sub
End Class
