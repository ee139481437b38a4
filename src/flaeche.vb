Public Class flaeche
    Private stufe As Integer
    Private zufallszahl As Double
    Private zahl As Single
    Private einheit1 As Single
    Private einheit2 As Single
    Private p As Double
    Private u As Double
    Private dezi As Integer
    Private ergebnis As Decimal
    Private differenz As Single
    Private start As Date
    Private schluss As Date
    Private falsch As Object
    Private richtig As Object

    ''' <summary>
    ''' Builds a new task without resetting counters or the start time. The same steps are repeated
    ''' in Button1_Click, and both must stay in step.
    ''' </summary>
    Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button2.Click
        TextBox3.Text = ""

        Randomize()
        'Zufallszahl im Bereich 1-100
        zufallszahl = Int(Rnd() * 100)
        ' stufe is 0 until a level is chosen, and it then draws like level 1.
        If stufe = 3 Then
            ' Level 3 scales the base by 1.11, giving up to two decimals: 37 becomes 41.07. Level
            ' 2 uses 1.1, so 37 becomes 40.7.
            zufallszahl = Int(Rnd() * 100) * 1.11
        End If

        If stufe = 2 Then
            zufallszahl = Int(Rnd() * 100) * 1.1
        End If
        ' Only a zero base is drawn again, and the new value from 1 to 100 is a whole number even
        ' at level 2 or 3.
        If zufallszahl = 0 Then
            zufallszahl = Int(Rnd() * 100) + 1
        End If



        Randomize()

        'Zufallseinheit A1    1 = m
        '                     2 = dm
        '                     3 = cm
        '                     4 = mm

        einheit1 = Int(Rnd() * 4) + 1


        einheit2 = Int(Rnd() * 4) + 1

        ' After these four checks the two units always differ, so no task converts a unit into
        ' itself.
        If einheit1 = 1 And einheit2 = 1 Then
            einheit2 = 3
        End If

        If einheit1 = 2 And einheit2 = 2 Then
            einheit2 = 3
        End If
        If einheit1 = 3 And einheit2 = 3 Then
            einheit2 = 1

        End If
        If einheit1 = 4 And einheit2 = 4 Then
            einheit2 = 3

        End If
        If einheit1 = 1 Then
            TextBox2.Text = "m²"
        End If
        If einheit1 = 2 Then
            TextBox2.Text = "dm²"
        End If

        If einheit1 = 3 Then
            TextBox2.Text = "cm²"
        End If
        If einheit1 = 4 Then
            TextBox2.Text = "mm²"

        End If
        If einheit2 = 1 Then
            TextBox4.Text = "m²"
        End If
        If einheit2 = 2 Then
            TextBox4.Text = "dm²"
        End If

        If einheit2 = 3 Then
            TextBox4.Text = "cm²"
        End If
        If einheit2 = 4 Then
            TextBox4.Text = "mm²"

        End If
        TextBox1.Text = zufallszahl

        ' Unit codes are one apart per step, and each step is a factor of 100 in area. Example:
        ' 300 cm² to m² gives 3 - 1 = 2, so 300 / 10000 = 0.03; 5 m² to cm² gives 5 * 10000 =
        ' 50000.
        If einheit1 - einheit2 = 1 Then ' m in dm um Faktor 100 größer
            ergebnis = zufallszahl / 100
        End If
        If einheit1 - einheit2 = 2 Then ' m in cm um Faktor 10000 größer , dm in cm 100 faktor größer
            ergebnis = zufallszahl / 10000
        End If
        If einheit1 - einheit2 = 3 Then ' m in mm: Faktor 1000000  dm in mm: 10000
            ergebnis = zufallszahl / 1000000
        End If
        If einheit2 - einheit1 = 1 Then
            ergebnis = zufallszahl * 100
        End If
        If einheit2 - einheit1 = 2 Then
            ergebnis = zufallszahl * 10000
        End If
        If einheit2 - einheit1 = 3 Then ' m in mm: Faktor 1000000  dm in mm: 10000
            ergebnis = zufallszahl * 1000000
        End If
        ' The hidden TextBox10 holds the expected answer text that Button3_Click compares against.
        TextBox10.Text = ergebnis

        TextBox3.Focus()
        ' Enter now checks the answer, and Button3_Click hands Enter back to Button2.
        AcceptButton = Button3
    End Sub


    ''' <summary>
    ''' This also runs on a click in the target unit box.
    ''' </summary>
    Private Sub Button3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button3.Click, TextBox4.Click
        ' A task is checked once: a check hands Enter on to Button2 until Button1 or Button2 gives
        ' a new task and makes Button3 the AcceptButton again.
        If AcceptButton IsNot Button3 Then Exit Sub
        ' Counters restart on the first check after Start, while TextBox5 still shows "Start",
        ' and on the first check after "Fertig".
        If TextBox5.Text = "Start" Then
            richtig = 0

        End If
        If TextBox5.Text = "Start" Then  ' Zähler Aufgaben eins start
            falsch = 0

        End If
        If TextBox5.Text = "Fertig" Then
            richtig = 0 : falsch = 0
        End If


        ' The answer counts as right only if the typed text equals the text form of ergebnis
        ' exactly, so the decimal separator, zeros and spaces must match what the current culture
        ' prints.
        If TextBox3.Text = TextBox10.Text Then  'nur wenn alles richtig
            TextBox5.Text = ("Prima")

        Else
            TextBox5.Text = "ÜBEN!!! " & ergebnis

        End If
        If TextBox5.Text = "Prima" Then   ' Zähler 
            richtig = richtig + 1

        End If
        If TextBox5.Text = "Prima" Then
            TextBox5.BackColor = Color.Aqua
        End If
        If TextBox5.Text = "Prima" Then
            TextBox6.Text = richtig & "  richtige Aufgabe"
        End If
        If richtig > 1 Then
            TextBox6.Text = richtig & " richtige Antworten"
        End If

        If TextBox5.Text = "ÜBEN!!! " & ergebnis Then
            TextBox5.BackColor = Color.Red
        End If

        If TextBox5.Text = "ÜBEN!!! " & ergebnis Then ' fehler Zähler
            falsch = falsch + 1
        End If
        If TextBox5.Text = "ÜBEN!!! " & ergebnis Then
            TextBox9.Text = falsch & " falsche Antwort"
        End If
        If falsch > 1 Then
            TextBox9.Text = falsch & " falsche Antworten"
        End If


        ' Ten correct answers end the round. The colour, end time and elapsed seconds follow only
        ' while TextBox5 shows "Fertig", the seconds only after Start.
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
            differenz = DateDiff("s", TextBox8.Text, schluss)
            TextBox7.Text = differenz
        End If

        AcceptButton = Button2
        TextBox3.Focus()
    End Sub

    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        start = TimeOfDay
        TextBox7.Text = ""
        TextBox6.Text = ""
        TextBox9.Text = ""

        TextBox5.Text = "Start"
        ' The start time is kept as text in the hidden TextBox8 and read back by DateDiff once ten
        ' answers are right.
        TextBox8.Text = start
        Randomize()
        'Zufallszahl im Bereich 1-100
        zufallszahl = Int(Rnd() * 100)
        If stufe = 3 Then
            zufallszahl = Int(Rnd() * 100) * 1.11
        End If

        If stufe = 2 Then
            zufallszahl = Int(Rnd() * 100) * 1.1
        End If
        If zufallszahl = 0 Then
            zufallszahl = Int(Rnd() * 100) + 1
        End If
        Randomize()

        'Zufallseinheit A1    1 = m
        '                     2 = dm
        '                     3 = cm
        '                     4 = mm

        einheit1 = Int(Rnd() * 4) + 1


        einheit2 = Int(Rnd() * 4) + 1

        If einheit1 = 1 And einheit2 = 1 Then
            einheit2 = 3
        End If

        If einheit1 = 2 And einheit2 = 2 Then
            einheit2 = 3
        End If
        If einheit1 = 3 And einheit2 = 3 Then
            einheit2 = 1

        End If
        If einheit1 = 4 And einheit2 = 4 Then
            einheit2 = 3

        End If
        If einheit1 = 1 Then
            TextBox2.Text = "m²"
        End If
        If einheit1 = 2 Then
            TextBox2.Text = "dm²"
        End If

        If einheit1 = 3 Then
            TextBox2.Text = "cm²"
        End If
        If einheit1 = 4 Then
            TextBox2.Text = "mm²"

        End If
        If einheit2 = 1 Then
            TextBox4.Text = "m²"
        End If
        If einheit2 = 2 Then
            TextBox4.Text = "dm²"
        End If

        If einheit2 = 3 Then
            TextBox4.Text = "cm²"
        End If
        If einheit2 = 4 Then
            TextBox4.Text = "mm²"

        End If
        TextBox1.Text = zufallszahl

        If einheit1 - einheit2 = 1 Then ' m in dm um Faktor 100 größer
            ergebnis = zufallszahl / 100
        End If
        If einheit1 - einheit2 = 2 Then ' m in cm um Faktor 10000 größer , dm in cm 100 faktor größer
            ergebnis = zufallszahl / 10000
        End If
        If einheit1 - einheit2 = 3 Then ' m in mm: Faktor 1000000  dm in mm: 10000
            ergebnis = zufallszahl / 1000000
        End If
        If einheit2 - einheit1 = 1 Then
            ergebnis = zufallszahl * 100
        End If
        If einheit2 - einheit1 = 2 Then
            ergebnis = zufallszahl * 10000
        End If
        If einheit2 - einheit1 = 3 Then ' m in mm: Faktor 1000000  dm in mm: 10000
            ergebnis = zufallszahl * 1000000
        End If
        TextBox10.Text = ergebnis

        TextBox3.Focus()
        AcceptButton = Button3
    End Sub


    Private Sub TextBox4_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TextBox4.KeyDown
        If e.KeyCode = Keys.Enter Then
            e.Handled = False
            Me.Button3.PerformClick()
        End If
    End Sub

    ''' <summary>
    ''' The level is taken from whichever radio button has focus when focus enters the group or
    ''' a level is clicked.
    ''' </summary>
    Private Sub GroupBox1_Enter(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles GroupBox1.Enter, RadioButton1.Click, RadioButton2.Click, RadioButton3.Click
        If RadioButton1.Focused Then
            stufe = 1
        End If
        If RadioButton2.Focused Then
            stufe = 2
        End If
        If RadioButton3.Focused Then
            stufe = 3
        End If

    End Sub

    Private Sub flaeche_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

    End Sub
End Class
