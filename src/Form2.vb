''' <summary>
''' Shows a code excerpt matching the last window change made in Form1. The whole text of form.rtf
''' is loaded into RichTextBox2, and pieces of it chosen by the shared counters are joined into
''' RichTextBox1. The window closes as soon as that box loses focus.
''' </summary>
Public Class Form2


    Private Sub Form2_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Me.Location = New Point(800, 500)
        Me.Text = "Code"

        RichTextBox2.Text = System.IO.File.ReadAllText(curdir & "/form.rtf", System.Text.Encoding.UTF8)

        ' Each later Select block overwrites RichTextBox1 whenever its counter matches. So wahl3
        ' takes precedence over wahl2, wahl2 over wahl1, and wahl1 over wahl.
        Select Case wahl
            Case 0
                Me.Location = New Point(270, 0)
                RichTextBox1.Text = System.IO.File.ReadAllText(curdir & "/form.rtf", System.Text.Encoding.UTF8)
            Case 1 To 7
                Me.Location = New Point(270, 0)
                ' Mid takes a 1-based start and a length. For example, Mid(text, 600, 1269)
                ' returns characters 600 through 1868.
                RichTextBox1.Text = Mid(RichTextBox2.Text, 1, 461) + Mid(RichTextBox2.Text, 600, 1269) + Mid(RichTextBox2.Text, 4094, 500)
        End Select

        Select Case wahl1
            Case 1, 2, 3
                RichTextBox1.Text = Mid(RichTextBox2.Text, 1, 461) + Mid(RichTextBox2.Text, 1870, 542) + Mid(RichTextBox2.Text, 4094, 500)
        End Select

        Select Case wahl2
            Case 1, 2, 3
                RichTextBox1.Text = Mid(RichTextBox2.Text, 1, 461) + Mid(RichTextBox2.Text, 2412, 659) + Mid(RichTextBox2.Text, 4094, 500)
        End Select

        Select Case wahl3
            Case 1
                RichTextBox1.Text = Mid(RichTextBox2.Text, 1, 461) + Mid(RichTextBox2.Text, 3071, 1400)
            Case 2
                RichTextBox1.Text = Mid(RichTextBox2.Text, 1585, 19) + Mid(RichTextBox2.Text, 1829, 215) + Mid(RichTextBox2.Text, 2268, 12)
            Case 3
                RichTextBox1.Text = Mid(RichTextBox2.Text, 1585, 19) + Mid(RichTextBox2.Text, 2047, 220) + Mid(RichTextBox2.Text, 1573, 12)
                ' Resetting wahl3 lets the next Button4 click in Form1 start again at the first
                ' image set.
                wahl3 = 0
        End Select
        Me.Refresh()
    End Sub

    Private Sub richTextBox1_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles RichTextBox1.LostFocus
        ' The Disposing check keeps Close from being called while the form is already being torn
        ' down.
        If Not Disposing Then Me.Close()
    End Sub
End Class
