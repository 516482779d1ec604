''' <summary>
''' Demonstrates window properties. Each of four buttons advances its own shared counter in Module1
''' and applies the next border style, position, size, or icon-and-background set, and the title or
''' button text shows what was applied. Form2 reads the same counters when it loads, so they decide
''' which code excerpt it shows. Load must run first, because it fills the shared folder path that
''' every later file access builds on.
''' </summary>
Public Class Form1
    Private WithEvents FF As Form2

    Private Sub Form1_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

        Me.Location = New Point(0, 0)

        ' Form2 and Button4 build their file paths from curdir, so it is set here before any
        ' window can use it. The files are expected to sit beside the executable.
        curdir = My.Application.Info.DirectoryPath

        Me.Icon = New Icon(curdir & "/back3.ico")
        Me.Text = "Hallo"
        Me.BackColor = Color.Azure
        Me.BackgroundImage = Image.FromFile(curdir & "/back3.jpg")
        Me.Refresh()

    End Sub

    Private Sub codeerscheinung_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CodeErscheinung.Click
        ' This uses the default Form2 instance. After that window closes, the next reference
        ' creates a fresh one, so its Load runs again and picks up the current counters.
        Form2.Show()
    End Sub

    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        ' Each click advances wahl by one. Clicks 1 to 7 each apply a different style, and higher
        ' values match no case and leave the style as it is.
        wahl = wahl + 1
        Select Case wahl
            Case 1
                Me.FormBorderStyle = Windows.Forms.FormBorderStyle.None
                Me.Button1.Text = "FormBorderStyle=none"
            Case 2
                Me.FormBorderStyle = Windows.Forms.FormBorderStyle.Fixed3D
                Me.Button1.Text = "FormBorderStyle=Fixed3D"
            Case 3
                Me.FormBorderStyle = Windows.Forms.FormBorderStyle.FixedSingle
                Me.Button1.Text = "FormBorderStyle=FixedSingle"
            Case 4
                Me.FormBorderStyle = Windows.Forms.FormBorderStyle.FixedDialog
                Me.Button1.Text = "FormBorderStyle=FixedDialog"
            Case 5
                Me.FormBorderStyle = Windows.Forms.FormBorderStyle.Sizable
                Me.Button1.Text = "FormBorderStyle=Sizable"
            Case 6
                Me.FormBorderStyle = Windows.Forms.FormBorderStyle.FixedToolWindow
                Me.Button1.Text = "FormBorderStyle=FixedToolWindow"
            Case 7
                Me.FormBorderStyle = Windows.Forms.FormBorderStyle.SizableToolWindow
                Me.Button1.Text = "FormBorderStyle=SizableToolWindow"
        End Select
        Me.Refresh()
    End Sub

    Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button2.Click
        wahl1 = wahl1 + 1

        ' The border is reset to Sizable first, so a position change does not keep whatever style
        ' Button1 last applied.
        Me.FormBorderStyle = Windows.Forms.FormBorderStyle.Sizable
        Select Case wahl1
            Case 1
                Me.Location = New Point(0, 0)
                Me.Text = "0, 0"
            Case 2
                Me.Location = New Point(500, 500)
                Me.Text = "500, 500"
            Case 3
                Me.Location = New Point(1000, 1000)
                Me.Text = "1000, 1000"
        End Select
        Me.Refresh()
    End Sub

    Private Sub Button3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button3.Click
        wahl2 = wahl2 + 1

        ' As in Button2, Sizable is restored before the new width and height are set.
        Me.FormBorderStyle = Windows.Forms.FormBorderStyle.Sizable
        Select Case wahl2
            Case 1
                Me.Width = 300
                Me.Height = 250
                Me.Text = "Breite 300  Höhe 250"
            Case 2
                Me.Width = 600
                Me.Height = 400
                Me.Text = "Breite 600  Höhe 400"
            Case 3
                Me.Width = 200
                Me.Height = 250
                Me.Text = "Breite 200  Höhe 250"

        End Select
        Me.Refresh()
    End Sub

    Private Sub Button4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button4.Click
        wahl3 = wahl3 + 1

        Me.FormBorderStyle = Windows.Forms.FormBorderStyle.Sizable
        ' References to the current icon and image are kept so they can be released once
        ' replacements are assigned. On the first click these are the ones loaded in Form1_Load.
        Dim altesIcon As Icon = Me.Icon
        Dim altesBild As Image = Me.BackgroundImage
        Select Case wahl3
            Case 1
                Me.Icon = New Icon(curdir & "/back3.ico")
                Me.BackColor = Color.Azure
                Me.BackgroundImage = Image.FromFile(curdir & "/banner1.jpg")
                Me.Text = "Banner1.jpg"
            Case 2
                Me.Icon = New Icon(curdir & "/syvizo2.ico")
                Me.BackColor = Color.Azure
                Me.BackgroundImage = Image.FromFile(curdir & "/syvizo2.png")
                Me.Text = "syvizo2.png"
            Case 3
                Me.Icon = New Icon(curdir & "/twitter.ico")
                Me.BackColor = Color.Azure
                Me.BackgroundImage = Image.FromFile(curdir & "/twitter.png")
                Me.Text = "twitter.png"
        End Select
        ' The replaced icon and image are released, so their files are no longer locked.
        If Me.BackgroundImage IsNot altesBild Then
            altesIcon.Dispose()
            altesBild.Dispose()
        End If
        Me.Refresh()
    End Sub

    Private Sub form1_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.LostFocus
        ' Breaks into an attached debugger every time this window loses focus, for example when
        ' Form2 opens.
        If System.Diagnostics.Debugger.IsAttached Then Stop
    End Sub

    ''' <summary>
    ''' End terminates the whole application immediately, without the usual form closing sequence.
    ''' </summary>
    Private Sub Button_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button.Click
        End
    End Sub
End Class
