''' <summary>
''' Drills conversions of lengths between m, dm, cm and mm. Button1 starts a session: it stamps the
''' start time and clears the score. Button1 or Button2 then draws a number and two different units,
''' and puts the expected answer in ergebnis and the hidden TextBox10. Button3 compares the typed
''' answer with that text and tallies right and wrong answers. At ten right it marks the session
''' finished and shows the elapsed seconds. AcceptButton alternates between Button3 and Button2, so
''' Enter first checks a task and then fetches the next one.
''' </summary>
Public Class laenge
    ''' <summary>
    ''' Level from the radio buttons: 0 or 1 gives whole numbers 0 to 999, and levels 2 and 3 give a
    ''' whole number below 100 times 1.1 or 1.11.
    ''' </summary>
    Dim stufe As Integer
    Dim zufallszahl As Double
    Dim zahl As Single
    ''' <summary>
    ''' Unit codes 1 to 4 stand for m, dm, cm and mm, so each step between codes is a factor of ten.
    ''' </summary>
    Dim einheit1 As Single
    Dim einheit2 As Single
    Dim p As Double
    Dim u As Double
    Dim dezi As Integer
    Dim ergebnis As Decimal
    Dim differenz As Single
    Dim start As Date
    Dim schluss As Date
    Dim falsch As Object
    Dim richtig As Object


    Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button2.Click
        TextBox3.Text = ""
        Randomize()
        ' This draw is kept only at levels 0 and 1; levels 2 and 3 replace it, so a draw of 45 at
        ' level 3 gives 45 times 1.11.
        zufallszahl = Int(Rnd() * 1000)
        If stufe = 3 Then zufallszahl = Int(Rnd() * 100) * 1.11
        If stufe = 2 Then zufallszahl = Int(Rnd() * 100) * 1.1

        ' A zero task is replaced by 1 to 100, so no task asks to convert 0.
        If zufallszahl = 0 Then
            zufallszahl = Int(Rnd() * 100) + 1
        End If


        Randomize()
        einheit1 = Int(Rnd() * 4) + 1
        einheit2 = Int(Rnd() * 4) + 1
        ' Equal units are pushed apart so every task needs a real conversion: cm to cm becomes cm
        ' to m.
        If einheit1 = 1 And einheit2 = 1 Then einheit2 = 3
        If einheit1 = 2 And einheit2 = 2 Then einheit2 = 3
        If einheit1 = 3 And einheit2 = 3 Then einheit2 = 1
        If einheit1 = 4 And einheit2 = 4 Then einheit2 = 3
        If einheit1 = 1 Then TextBox2.Text = ("m")
        If einheit1 = 2 Then TextBox2.Text = ("dm")
        If einheit1 = 3 Then TextBox2.Text = ("cm")
        If einheit1 = 4 Then TextBox2.Text = ("mm")
        If einheit2 = 1 Then TextBox4.Text = ("m")
        If einheit2 = 2 Then TextBox4.Text = ("dm")
        If einheit2 = 3 Then TextBox4.Text = ("cm")
        If einheit2 = 4 Then TextBox4.Text = ("mm")
        TextBox1.Text = zufallszahl

        ' Going to a larger unit divides by ten per step: cm (3) to m (1) is two steps, so 250
        ' becomes 2.5.
        If einheit1 - einheit2 = 1 Then
            ergebnis = zufallszahl / 10

        End If

        If einheit1 - einheit2 = 2 Then
            ergebnis = zufallszahl / 100

        End If

        If einheit1 - einheit2 = 3 Then
            ergebnis = zufallszahl / 1000

        End If

        ' Going to a smaller unit multiplies instead: m (1) to mm (4) is three steps, so 7 becomes
        ' 7000.
        If einheit2 - einheit1 = 1 Then
            ergebnis = zufallszahl * 10

        End If

        If einheit2 - einheit1 = 2 Then
            ergebnis = zufallszahl * 100

        End If

        If einheit2 - einheit1 = 3 Then
            ergebnis = zufallszahl * 1000

        End If
        ' The typed answer must match this text exactly, including the decimal separator the
        ' current culture uses for ergebnis.
        TextBox10.Text = ergebnis
        TextBox3.Focus()

        AcceptButton = Button3
    End Sub

    Private Sub Button3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TextBox4.Click, Button3.Click
        ' A task is checked once: a check hands Enter on to Button2 until Button1 or Button2 gives
        ' a new task and makes Button3 the AcceptButton again.
        If AcceptButton IsNot Button3 Then Exit Sub


        ' Counters restart on the first check after Start, and also on the first check after a
        ' finished session, because the status still reads Fertig.
        If TextBox5.Text = "Start" Then
            richtig = 0
        End If


        If TextBox5.Text = "Start" Then
            falsch = 0
        End If


        If TextBox5.Text = "Fertig" Then
            richtig = 0 : falsch = 0

        End If

        ' This is a plain text comparison, so an answer equal in value but written differently,
        ' such as 2.50 for 2.5, counts as wrong.
        If TextBox3.Text = TextBox10.Text Then
            TextBox5.Text = ("Prima")
        Else
            TextBox5.Text = ("ÜBEN!!! " & ergebnis)
        End If

        If TextBox5.Text = "Prima" Then
            richtig = richtig + 1
        End If

        If TextBox5.Text = "Prima" Then
            TextBox5.BackColor = Color.Aqua
        End If


        If TextBox5.Text = "Prima" Then
            TextBox6.Text = richtig & ("  richtige Aufgabe")
        End If


        ' From the second right answer on, the plural text replaces the singular; wrong answers
        ' follow the same pattern below.
        If richtig > 1 Then
            TextBox6.Text = richtig & (" richtige Antworten")
        End If
        If TextBox5.Text = ("ÜBEN!!! " & ergebnis) Then
            TextBox5.BackColor = Color.Red

        End If


        If TextBox5.Text = ("ÜBEN!!! " & ergebnis) Then
            falsch = falsch + 1


        End If
        If TextBox5.Text = ("ÜBEN!!! " & ergebnis) Then
            TextBox9.Text = (falsch & (" falsche Antwort"))
        End If


        If falsch > 1 Then
            TextBox9.Text = (falsch & (" falsche Antworten"))
        End If

        ' Ten right answers end the session, however many were wrong.
        If richtig = 10 Then
            TextBox5.Text = "Fertig"

        End If
        If TextBox5.Text = "Fertig" Then
            TextBox5.BackColor = Color.Gold

        End If
        If TextBox5.Text = "Fertig" Then
            schluss = TimeOfDay
        End If

        If TextBox5.Text = "Fertig" And TextBox8.Text <> "" Then
            ' The start time is read back from the hidden TextBox8 text, which only Start sets.
            differenz = DateDiff("s", TextBox8.Text, schluss)
            TextBox7.Text = differenz
        End If


        ' Enter now fetches a new task, and the guard at the top ignores further checks of this
        ' one.
        AcceptButton = Button2
        TextBox3.Focus()
    End Sub

    ''' <summary>
    ''' Does the same task draw as Button2, but first clears the score boxes, sets the status to
    ''' Start and writes the start time into TextBox8.
    ''' </summary>
    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click

        start = TimeOfDay
        TextBox7.Text = ""
        TextBox6.Text = ""
        TextBox9.Text = ""
        TextBox5.Text = "Start"
        TextBox8.Text = start
        Randomize()
        zufallszahl = Int(Rnd() * 1000)
        If stufe = 3 Then zufallszahl = Int(Rnd() * 100) * 1.11
        If stufe = 2 Then zufallszahl = Int(Rnd() * 100) * 1.1

        If zufallszahl = 0 Then
            zufallszahl = Int(Rnd() * 100) + 1
        End If


        Randomize()
        einheit1 = Int(Rnd() * 4) + 1
        einheit2 = Int(Rnd() * 4) + 1
        If einheit1 = 1 And einheit2 = 1 Then einheit2 = 3
        If einheit1 = 2 And einheit2 = 2 Then einheit2 = 3
        If einheit1 = 3 And einheit2 = 3 Then einheit2 = 1
        If einheit1 = 4 And einheit2 = 4 Then einheit2 = 3
        If einheit1 = 1 Then TextBox2.Text = ("m")
        If einheit1 = 2 Then TextBox2.Text = ("dm")
        If einheit1 = 3 Then TextBox2.Text = ("cm")
        If einheit1 = 4 Then TextBox2.Text = ("mm")
        If einheit2 = 1 Then TextBox4.Text = ("m")
        If einheit2 = 2 Then TextBox4.Text = ("dm")
        If einheit2 = 3 Then TextBox4.Text = ("cm")
        If einheit2 = 4 Then TextBox4.Text = ("mm")
        TextBox1.Text = zufallszahl
        If einheit1 - einheit2 = 1 Then
            ergebnis = zufallszahl / 10

        End If

        If einheit1 - einheit2 = 2 Then
            ergebnis = zufallszahl / 100

        End If

        If einheit1 - einheit2 = 3 Then
            ergebnis = zufallszahl / 1000

        End If

        If einheit2 - einheit1 = 1 Then
            ergebnis = zufallszahl * 10

        End If

        If einheit2 - einheit1 = 2 Then
            ergebnis = zufallszahl * 100

        End If

        If einheit2 - einheit1 = 3 Then
            ergebnis = zufallszahl * 1000

        End If
        TextBox10.Text = ergebnis


        TextBox3.Focus()


        AcceptButton = Button3

    End Sub

    ''' <summary>
    ''' Enter in the unit box runs a check through Button3, whose guard ignores it once the task has
    ''' been checked.
    ''' </summary>
    Private Sub TextBox4_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TextBox4.KeyDown
        If e.KeyCode = Keys.Enter Then
            e.Handled = False
            Button3.PerformClick()
        End If
    End Sub

    Private Sub GroupBox1_Enter(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles GroupBox1.Enter, RadioButton1.Click, RadioButton2.Click, RadioButton3.Click
        ' The level is taken from whichever radio button has focus. Until this runs, stufe is 0 and
        ' tasks use the 0 to 999 range.
        If RadioButton1.Focused Then stufe = 1
        If RadioButton2.Focused Then stufe = 2
        If RadioButton3.Focused Then stufe = 3
    End Sub

End Class
