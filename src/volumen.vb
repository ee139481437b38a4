''' <summary>
''' This is the volume practice form. Button1 starts a timed run, Button2 gives the next task, and
''' Button3 checks the answer.
''' </summary>
Public Class volumen

    Dim stufe As Integer
    Dim zufallszahl As Double
    Dim zahl As Single
    Dim einheit1 As Single
    Dim einheit2 As Single
    Dim p As Double
    Dim u As Double
    Dim dezi As Integer
    Dim ergebnis As Decimal
    Dim differenz As Single
    Dim start As Date
    Dim schluss As Date


    Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button2.Click
        TextBox3.Text = ""
        Randomize()
        zufallszahl = Int(Rnd() * 100)
        ' Levels 3 and 2 scale the draw by 1.11 and 1.1 to give decimal values, e.g. 47 becomes
        ' 52.17 or 51.7. Levels 0 and 1 keep whole numbers from 0 to 99.
        If stufe = 3 Then
            zufallszahl = Int(Rnd() * 100) * 1.11
        End If
        If stufe = 2 Then
            zufallszahl = Int(Rnd() * 100) * 1.1
        End If
        ' A zero draw is replaced by a whole number from 1 to 100 at every level.
        If zufallszahl = 0 Then
            zufallszahl = Int(Rnd() * 100) + 1      'empfang verhindert Zufallszahl = 0
        End If
        Randomize()
        einheit1 = Int(Rnd() * 4) + 1  'verhindert dass einheit1 = 0
        einheit2 = Int(Rnd() * 4) + 1  'verhindert dass einheit2 = 0
        ' Equal units are swapped for another one, so a task never converts a unit into itself.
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
            TextBox2.Text = "m³"
        End If
        If einheit1 = 2 Then
            TextBox2.Text = "dm³"
        End If
        If einheit1 = 3 Then
            TextBox2.Text = "cm³"
        End If
        If einheit1 = 4 Then
            TextBox2.Text = "mm³"
        End If
        If einheit2 = 1 Then
            TextBox4.Text = "m³"
        End If
        If einheit2 = 2 Then
            TextBox4.Text = "dm³"
        End If
        If einheit2 = 3 Then
            TextBox4.Text = "cm³"
        End If
        If einheit2 = 4 Then
            TextBox4.Text = "mm³"
        End If
        TextBox1.Text = zufallszahl
        ' Units are coded 1 = m³ to 4 = mm³, and each step is a factor of 1000, so the code
        ' difference picks the factor. For example, 5 m³ (1) to cm³ (3) is a difference of 2,
        ' giving 5 * 1000000 = 5000000.
        If einheit1 - einheit2 = 1 Then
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
        ' This hidden box holds the expected answer that Button3_Click compares against.
        TextBox10.Text = ergebnis
        TextBox3.Focus()
        AcceptButton = Button3 'Button 3 kann durch ENTER geklickt werden
    End Sub

    Private Sub Button3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button3.Click, TextBox4.Click
        ' A task is checked once: a check hands Enter on to Button2 until Button1 or Button2 gives
        ' a new task and makes Button3 the AcceptButton again.
        If AcceptButton IsNot Button3 Then Exit Sub
        ' "Start" and "Fertig" mark a new run, so both counters restart before this answer is
        ' counted.
        If TextBox5.Text = "Start" Then richtig = 0
        If TextBox5.Text = "Start" Then falsch = 0
        If TextBox5.Text = "Fertig" Then richtig = 0 : falsch = 0 'So wird die Eingabehistorie geleert um eine neue Eingabe zu starten
        ' The answer counts only if its text exactly matches the stored result text, so the pupil
        ' must type the same digits and decimal separator that TextBox10 holds.
        If TextBox3.Text = TextBox10.Text Then
            TextBox5.Text = "Prima"
        Else : TextBox5.Text = "ÜBEN!!! " & ergebnis
        End If
        If TextBox5.Text = "Prima" Then richtig = richtig + 1
        If TextBox5.Text = "Prima" Then TextBox5.BackColor = Color.Aqua
        If TextBox5.Text = "Prima" Then TextBox6.Text = richtig & "  richtige Aufgabe"
        If richtig > 1 Then
            TextBox6.Text = richtig & " richtige Antworten"
        End If
        If TextBox5.Text = "ÜBEN!!! " & ergebnis Then TextBox5.BackColor = Color.Red
        If TextBox5.Text = "ÜBEN!!! " & ergebnis Then falsch = falsch + 1
        If TextBox5.Text = "ÜBEN!!! " & ergebnis Then TextBox9.Text = falsch & " falsche Antwort"
        If falsch > 1 Then
            TextBox9.Text = falsch & " falsche Antworten"
        End If

        ' The tenth correct answer ends the run. The time is the seconds between the start time
        ' kept in the hidden TextBox8 and now; without Start there is none.
        If richtig = 10 Then TextBox5.Text = "Fertig"
        If TextBox5.Text = "Fertig" Then TextBox5.BackColor = Color.Gold
        If TextBox5.Text = "Fertig" Then
            schluss = TimeOfDay
        End If
        If TextBox5.Text = "Fertig" And TextBox8.Text <> "" Then
            differenz = DateDiff("s", TextBox8.Text, schluss)
            TextBox7.Text = differenz
        End If
        ' After a check, Enter moves on to the next task.
        AcceptButton = Button2
        TextBox3.Focus()
    End Sub

    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        start = TimeOfDay
        TextBox7.Text = ""
        TextBox6.Text = ""
        TextBox9.Text = ""
        TextBox5.Text = "Start"
        TextBox8.Text = start
        Randomize()
        zufallszahl = Int(Rnd() * 100)
        If stufe = 3 Then
            zufallszahl = Int(Rnd() * 100) * 1.11
        End If
        If stufe = 2 Then
            zufallszahl = Int(Rnd() * 100) * 1.1
        End If
        If zufallszahl = 0 Then
            zufallszahl = Int(Rnd() * 100) + 1      'empfang verhindert Zufallszahl = 0
        End If
        Randomize()
        einheit1 = Int(Rnd() * 4) + 1  'verhindert dass einheit1 = 0
        einheit2 = Int(Rnd() * 4) + 1  'verhindert dass einheit2 = 0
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
            TextBox2.Text = "m³"
        End If
        If einheit1 = 2 Then
            TextBox2.Text = "dm³"
        End If
        If einheit1 = 3 Then
            TextBox2.Text = "cm³"
        End If
        If einheit1 = 4 Then
            TextBox2.Text = "mm³"
        End If
        If einheit2 = 1 Then
            TextBox4.Text = "m³"
        End If
        If einheit2 = 2 Then
            TextBox4.Text = "dm³"
        End If
        If einheit2 = 3 Then
            TextBox4.Text = "cm³"
        End If
        If einheit2 = 4 Then
            TextBox4.Text = "mm³"
        End If
        TextBox1.Text = zufallszahl
        If einheit1 - einheit2 = 1 Then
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
        TextBox10.Text = ergebnis
        TextBox3.Focus()
        AcceptButton = Button3 'Button 3 kann durch ENTER geklickt werden
    End Sub

    Dim falsch, richtig
    Private Sub TextBox4_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TextBox4.KeyDown
        If e.KeyCode = Keys.Enter Then
            e.Handled = False
            Button3.PerformClick()
        End If
    End Sub

    ''' <summary>
    ''' The level changes when focus enters the group box or a radio button is clicked, and is
    ''' taken from whichever radio button has focus then. Until that happens stufe stays 0 and acts
    ''' like level 1.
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
End Class
