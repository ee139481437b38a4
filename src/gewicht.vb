Public Class gewicht
    ''' <summary>
    ''' Level 1 to 3, set by the radio buttons in GroupBox1_Enter. It stays 0 until one is picked,
    ''' and the task generators treat 0 like level 1.
    ''' </summary>
    Dim stufe As Integer
    Dim zufallszahl As Double  'Zufallszahl
    Dim zahl As Single   'Zahleneingabe
    ''' <summary>
    ''' Units are coded 1 = t, 2 = kg, 3 = g, 4 = mg. Each step between neighbouring codes is a
    ''' factor of 1000, so the code difference gives the power.
    ''' </summary>
    Dim einheit1 As Single    'Einheit 1 Zufallszahl
    Dim einheit2 As Single     'Einheit 2 Antwort
    Dim p As Double     'Tausender
    Dim u As Double     'Hundertstel
    Dim dezi As Integer  'Dezimalzahl
    ''' <summary>
    ''' Expected answer. It is shown as text in TextBox10 and compared as text in Button3_Click.
    ''' </summary>
    Dim ergebnis As Decimal  'Ergebnis (Dezimalzahl mit Komma)
    Dim differenz As Single
    ''' <summary>
    ''' start is taken by Button1, and schluss when the round reaches ten right answers.
    ''' </summary>
    Dim start As DateTime
    Dim schluss As DateTime

    ''' <summary>
    ''' Gives a new task without touching the counters, the status text or the start time, so a
    ''' running round continues.
    ''' </summary>
    Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button2.Click
        TextBox3.Text = ""
        Randomize()
        zufallszahl = Int(Rnd() * 100) 'Zufallszahl erzeugen

        ' Level 3 gives multiples of 1.11 and level 2 multiples of 1.1, so decimals appear. Level
        ' 1 and an unset stufe (0) keep whole numbers from 0 to 99.
        If stufe = 3 Then
            zufallszahl = Int(Rnd() * 100) * 1.11

        End If

        If stufe = 2 Then
            zufallszahl = Int(Rnd() * 100) * 1.1
        End If

        ' A zero would make the task trivial at any level, so it is redrawn as 1 to 100 without
        ' the level factor.
        If zufallszahl = 0 Then

            zufallszahl = Int(Rnd() * 100) + 1
        End If


        Randomize()
        einheit1 = Int(Rnd() * 4) + 1
        einheit2 = Int(Rnd() * 4) + 1

        ' Equal units would give no conversion, so each such pair is moved to a different unit.
        ' The difference einheit1 - einheit2 is then never 0, and exactly one of the six branches
        ' below assigns ergebnis.
        If einheit1 = 1 And einheit2 = 1 Then einheit2 = 3
        If einheit1 = 2 And einheit2 = 2 Then einheit2 = 3
        If einheit1 = 3 And einheit2 = 3 Then einheit2 = 1
        If einheit1 = 4 And einheit2 = 4 Then einheit2 = 3

        If einheit1 = 1 Then
            TextBox2.Text() = "t"
        End If

        If einheit1 = 2 Then
            TextBox2.Text() = "kg"
        End If

        If einheit1 = 3 Then
            TextBox2.Text() = "g"
        End If
        If einheit1 = 4 Then
            TextBox2.Text() = "mg"
        End If

        If einheit2 = 1 Then
            TextBox4.Text() = "t"
        End If

        If einheit2 = 2 Then
            TextBox4.Text() = "kg"
        End If

        If einheit2 = 3 Then
            TextBox4.Text() = "g"
        End If
        If einheit2 = 4 Then
            TextBox4.Text() = "mg"
        End If

        TextBox1.Text() = zufallszahl


        ' A positive difference converts to a larger unit, so the number is divided: 250 g to t
        ' has 3 - 1 = 2, giving 250 / 1000000 = 0.00025.
        If einheit1 - einheit2 = 1 Then
            ergebnis = zufallszahl / 1000
        End If

        If einheit1 - einheit2 = 2 Then
            ergebnis = zufallszahl / 1000000
        End If
        If einheit1 - einheit2 = 3 Then
            ergebnis = zufallszahl / 1000000000
        End If


        ' A negative difference converts to a smaller unit: 7 t to mg has 4 - 1 = 3, giving 7 *
        ' 1000000000 = 7000000000, which a Decimal holds exactly.
        If einheit2 - einheit1 = 1 Then

            ergebnis = zufallszahl * 1000
        End If

        If einheit2 - einheit1 = 2 Then

            ergebnis = zufallszahl * 1000000
        End If
        If einheit2 - einheit1 = 3 Then

            ergebnis = zufallszahl * 1000000000
        End If

        ' The typed answer must later match this text character for character, including the
        ' decimal separator it is written with.
        TextBox10.Text = ergebnis

        TextBox3.Focus()
        ' Enter now checks the answer typed into TextBox3.
        AcceptButton = Button3

    End Sub

    ''' <summary>
    ''' Counters for the current round. They are set to 0 by the first check after Start or Fertig
    ''' and increased by each check.
    ''' </summary>
    Dim falsch, richtig As Object

    Private Sub Button3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button3.Click, TextBox4.Click
        ' A task is checked once: a check hands Enter on to Button2 until Button1 or Button2 gives
        ' a new task and makes Button3 the AcceptButton again.
        If AcceptButton IsNot Button3 Then Exit Sub

        ' Counters reset on the first check after Start or after "Fertig", because both texts stay
        ' until a check overwrites them.
        If TextBox5.Text = "Start" Then
            richtig = 0
        End If

        If TextBox5.Text = "Start" Then
            falsch = 0
        End If

        If TextBox5.Text = "Fertig" Then
            richtig = 0 : falsch = 0
        End If

        ' Compared as text, so an equal number spelled differently, for example with a trailing
        ' zero, counts as wrong.
        If TextBox3.Text = TextBox10.Text Then
            TextBox5.Text() = "Prima"

        Else
            ' The expected result follows the marker so the learner sees it. The checks below
            ' recognise a wrong answer by rebuilding this same text.
            TextBox5.Text() = "ÜBEN!!! " & ergebnis

        End If

        If TextBox5.Text() = "Prima" Then
            richtig = richtig + 1
        End If

        If TextBox5.Text() = "Prima" Then
            TextBox5.BackColor = Color.Aqua
        End If

        If TextBox5.Text() = "Prima" Then
            TextBox6.Text() = richtig & "  richtige Aufgabe"
        End If

        ' Overwrites the singular text above once two or more answers are right.
        If richtig > 1 Then
            TextBox6.Text() = richtig & " richtige Antworten"
        End If

        If TextBox5.Text() = "ÜBEN!!! " & ergebnis Then
            TextBox5.BackColor = Color.Red
        End If

        If TextBox5.Text() = "ÜBEN!!! " & ergebnis Then
            falsch = falsch + 1


        End If

        If TextBox5.Text() = "ÜBEN!!! " & ergebnis Then

            TextBox9.Text() = falsch & " falsche Antwort"
        End If

        If falsch > 1 Then
            TextBox9.Text() = falsch & " falsche Antworten"
        End If

        ' Ten right answers end the round, whatever the number of wrong ones.
        If richtig = 10 Then
            TextBox5.Text() = "Fertig"
        End If

        If TextBox5.Text() = "Fertig" Then
            TextBox5.BackColor = Color.Gold

        End If

        If TextBox5.Text() = "Fertig" Then
            ' TimeOfDay keeps only the clock time, matching how start was taken.
            schluss = TimeOfDay()

        End If

        If TextBox5.Text() = "Fertig" And TextBox8.Text <> "" Then
            ' The start time is read back from the hidden box, set only by Start, and the result is
            ' given in whole seconds.
            differenz = DateDiff("s", TextBox8.Text, schluss)
            TextBox7.Text = differenz
        End If

        ' After a check, Enter asks Button2 for the next task instead of checking the same one
        ' again.
        AcceptButton = Button2
        TextBox3.Focus()
    End Sub

    ''' <summary>
    ''' Starts a round: records the start time, clears the result boxes and sets the Start marker
    ''' that Button3_Click uses to reset its counters. It then builds the first task with the same
    ''' rules as Button2_Click.
    ''' </summary>
    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        start = TimeOfDay()
        TextBox7.Text = ""
        TextBox6.Text = ""
        TextBox9.Text = ""
        TextBox5.Text() = "Start"
        ' Kept as text so Button3_Click can read it back for the time taken.
        TextBox8.Text = start

        Randomize()
        zufallszahl = Int(Rnd() * 100) 'Zufallszahl erzeugen

        If stufe = 3 Then
            zufallszahl = Int(Rnd() * 100) * 1.11

        End If

        If stufe = 2 Then
            zufallszahl = Int(Rnd() * 100) * 1.1
        End If

        ' A zero draw is replaced by 1 to 100, as in Button2_Click.
        If zufallszahl = 0 Then

            zufallszahl = Int(Rnd() * 100) + 1
        End If


        Randomize()
        einheit1 = Int(Rnd() * 4) + 1
        einheit2 = Int(Rnd() * 4) + 1

        ' Equal unit pairs are moved apart so the conversion below always has a nonzero step.
        If einheit1 = 1 And einheit2 = 1 Then einheit2 = 3
        If einheit1 = 2 And einheit2 = 2 Then einheit2 = 3
        If einheit1 = 3 And einheit2 = 3 Then einheit2 = 1
        If einheit1 = 4 And einheit2 = 4 Then einheit2 = 3

        If einheit1 = 1 Then
            TextBox2.Text() = "t"
        End If

        If einheit1 = 2 Then
            TextBox2.Text() = "kg"
        End If

        If einheit1 = 3 Then
            TextBox2.Text() = "g"
        End If

        If einheit1 = 4 Then
            TextBox2.Text() = "mg"
        End If


        If einheit2 = 1 Then
            TextBox4.Text() = "t"
        End If

        If einheit2 = 2 Then
            TextBox4.Text() = "kg"
        End If

        If einheit2 = 3 Then
            TextBox4.Text() = "g"
        End If
        If einheit2 = 4 Then
            TextBox4.Text() = "mg"
        End If

        TextBox1.Text() = zufallszahl


        '************************* Dezimalzahlen

        If einheit1 - einheit2 = 1 Then
            ' Conversion to a larger unit divides, and conversion to a smaller one multiplies
            ' further down, by 1000 for each step between unit codes.
            ergebnis = zufallszahl / 1000
        End If

        If einheit1 - einheit2 = 2 Then
            ergebnis = zufallszahl / 1000000
        End If
        If einheit1 - einheit2 = 3 Then
            ergebnis = zufallszahl / 1000000000
        End If


        If einheit2 - einheit1 = 1 Then

            ergebnis = zufallszahl * 1000
        End If

        If einheit2 - einheit1 = 2 Then

            ergebnis = zufallszahl * 1000000
        End If
        If einheit2 - einheit1 = 3 Then

            ergebnis = zufallszahl * 1000000000
        End If

        ' This text is what the typed answer is compared against.
        TextBox10.Text = ergebnis

        TextBox3.Focus()
        AcceptButton = Button3

    End Sub

    ''' <summary>
    ''' Enter while the unit box has focus also checks. The AcceptButton guard in Button3_Click
    ''' still stops a second check of the same task.
    ''' </summary>
    Private Sub TextBox4_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TextBox4.KeyDown
        'Bestätigen der Antwort mit der entertaste
        If e.KeyCode = Keys.Enter Then
            e.Handled = False
            Button3.PerformClick()
        End If
    End Sub

    Private Sub GroupBox1_Enter(ByVal sender As Object, ByVal e As System.EventArgs) Handles GroupBox1.Enter, RadioButton1.Click, RadioButton2.Click, RadioButton3.Click
        ' The level is taken from whichever option has focus when the group is entered or an
        ' option is clicked. Until then stufe stays 0.
        If RadioButton1.Focused Then
            stufe = 1
        End If

        ' Level 2 makes Button1 and Button2 scale the drawn number by 1.1, which gives one decimal
        ' place.
        If RadioButton2.Focused Then
            stufe = 2
        End If
        If RadioButton3.Focused Then
            stufe = 3
        End If
    End Sub
End Class
