''' <summary>
''' Each job once for the four trainers, then the rules of the tasks the jobs rest on.
''' </summary>
Public Class TrainerTests
    ''' <summary>
    ''' Each theory below runs once per trainer name, and Program.Trainer builds the form from that
    ''' name.
    ''' </summary>
    Public Shared ReadOnly Forms As New TheoryData(Of String) From {"laenge", "flaeche", "gewicht", "volumen"}

    ''' <summary>Answers the shown task right and moves on to the next one, count times.</summary>
    Private Sub AnswerRight(ByVal trainer As Form, ByVal count As Integer)
        ' Takes TextBox10's text as the right answer for the shown task, checks it, then clicks
        ' Button2 for a new task; the later tests rely on TextBox10 holding the solution.
        For i = 1 To count
            Check(trainer, Box(trainer, "TextBox10").Text)
            Click(trainer, "Button2")
        Next
    End Sub

    ''' <summary>
    ''' A task counts as shown when TextBox1 holds a number, TextBox2 a non-empty source unit and
    ''' TextBox4 a different target unit.
    ''' </summary>
    Private Sub AssertTask(ByVal trainer As Form)
        Assert.True(IsNumeric(Box(trainer, "TextBox1").Text))
        Assert.NotEqual("", Box(trainer, "TextBox2").Text)
        Assert.NotEqual(Box(trainer, "TextBox2").Text, Box(trainer, "TextBox4").Text)
    End Sub

    <Theory, MemberData(NameOf(Forms))>
    Sub StartShowsATaskAndClearsTheCounts(ByVal name As String)
        Using trainer As Form = Open(name)
            Click(trainer, "Button1")
            Check(trainer, "")
            ' The counts are filled in by hand here so that the second Button1 click has something
            ' to clear.
            Box(trainer, "TextBox6").Text = "3 richtige Antworten"
            Box(trainer, "TextBox7").Text = "42"
            Click(trainer, "Button1")
            AssertTask(trainer)
            Assert.Equal("Start", Box(trainer, "TextBox5").Text)
            Assert.Equal("", Box(trainer, "TextBox6").Text & Box(trainer, "TextBox7").Text & Box(trainer, "TextBox9").Text)
            ' A single wrong answer after the restart must read 1, not 2, so the earlier wrong
            ' answer was reset along with the shown texts.
            Check(trainer, "")
            Assert.Equal("1 falsche Antwort", Box(trainer, "TextBox9").Text)
        End Using
    End Sub

    <Theory, MemberData(NameOf(Forms))>
    Sub NextTaskEmptiesTheAnswerAndKeepsTheCounts(ByVal name As String)
        Using trainer As Form = Open(name)
            Click(trainer, "Button1")
            Check(trainer, "x")
            Click(trainer, "Button2")
            AssertTask(trainer)
            Assert.Equal("", Box(trainer, "TextBox3").Text)
            Assert.Equal("1 falsche Antwort", Box(trainer, "TextBox9").Text)
            ' The wrong count survives Button2: one before the new task plus one now gives 2.
            Check(trainer, "")
            Assert.Equal("2 falsche Antworten", Box(trainer, "TextBox9").Text)
        End Using
    End Sub

    <Theory, MemberData(NameOf(Forms))>
    Sub CheckCountsRightAndWrongAnswers(ByVal name As String)
        Using trainer As Form = Open(name)
            Click(trainer, "Button1")
            Dim expected As String = Box(trainer, "TextBox10").Text
            Check(trainer, expected)
            Assert.Equal("Prima", Box(trainer, "TextBox5").Text)
            ' Checking the same right answer a second time still leaves the right count at 1. The
            ' double space in the expected text is part of what the form writes.
            Check(trainer, expected)
            Assert.Equal("1  richtige Aufgabe", Box(trainer, "TextBox6").Text)
            Click(trainer, "Button2")
            ' Read again after Button2, because the new task has a different solution, which
            ' TextBox5 must echo after "ÜBEN!!! ".
            expected = Box(trainer, "TextBox10").Text
            Check(trainer, "")
            Assert.Equal("ÜBEN!!! " & expected, Box(trainer, "TextBox5").Text)
            Assert.Equal("1 falsche Antwort", Box(trainer, "TextBox9").Text)
        End Using
    End Sub

    <Theory, MemberData(NameOf(Forms))>
    Sub TheTenthRightAnswerEndsTheRoundWithTheSeconds(ByVal name As String)
        Using trainer As Form = Open(name)
            ' No Button1 click here, so ten right answers reach Fertig but TextBox7 gets no
            ' seconds. After Button1, TextBox7 stays empty through nine right answers and fills
            ' with digits only on the tenth.
            Click(trainer, "Button2")
            AnswerRight(trainer, 10)
            Assert.Equal("Fertig", Box(trainer, "TextBox5").Text)
            Assert.Equal("", Box(trainer, "TextBox7").Text)
            Click(trainer, "Button1")
            AnswerRight(trainer, 9)
            Assert.Equal("", Box(trainer, "TextBox7").Text)
            AnswerRight(trainer, 1)
            Assert.Equal("Fertig", Box(trainer, "TextBox5").Text)
            Assert.Matches("^\d+$", Box(trainer, "TextBox7").Text)
        End Using
    End Sub

    <Theory, MemberData(NameOf(Forms))>
    Sub AfterFertigBothCountsStartAgain(ByVal name As String)
        Using trainer As Form = Open(name)
            Click(trainer, "Button1")
            Check(trainer, "")
            Click(trainer, "Button2")
            ' The tenth right answer ends the round. The next wrong answer reads 1, so the earlier
            ' wrong answer was cleared as well.
            AnswerRight(trainer, 10)
            Check(trainer, "")
            Assert.Equal("1 falsche Antwort", Box(trainer, "TextBox9").Text)
        End Using
    End Sub

    <Theory, MemberData(NameOf(Forms))>
    Sub EnterChecksThenGivesTheNextTask(ByVal name As String)
        Using trainer As Form = Open(name)
            Click(trainer, "Button1")
            Box(trainer, "TextBox3").Text = "x"
            ' The first Enter checks the answer, counting it wrong. The second Enter moves to a
            ' new task: the answer box is emptied and the count stays at 1.
            PressEnter(trainer)
            Assert.Equal("1 falsche Antwort", Box(trainer, "TextBox9").Text)
            PressEnter(trainer)
            Assert.Equal("", Box(trainer, "TextBox3").Text)
            Assert.Equal("1 falsche Antwort", Box(trainer, "TextBox9").Text)
        End Using
    End Sub

    ''' <summary>Level 3 draws multiples of 1.11, level 2 of 1.1, level 1 whole numbers; a zero draw
    ''' becomes a whole number from 1 to 100 on every level.</summary>
    <Theory, MemberData(NameOf(Forms))>
    Sub ALevelChosenByClickChangesTheNumbers(ByVal name As String)
        Using trainer As Form = Open(name)
            ' Each tuple holds the level, its step and the largest allowed number: 109.89 = 99 ×
            ' 1.11, 108.9 = 99 × 1.1, and 99, or 999 for laenge, on level 1.
            For Each level In {Tuple.Create(3, 1.11, 109.89), Tuple.Create(2, 1.1, 108.9), Tuple.Create(1, 1.0, If(name = "laenge", 999.0, 99.0))}
                ChooseLevel(trainer, level.Item1)
                Dim decimals As Boolean = False
                For i = 1 To 50
                    Click(trainer, "Button2")
                    Dim number As Double = CDbl(Box(trainer, "TextBox1").Text)
                    Dim steps As Double = number / level.Item2
                    ' The tolerance absorbs floating-point error in the division, e.g. 5.55 / 1.11
                    ' lands near 5 without hitting it exactly.
                    Dim onStep As Boolean = Math.Abs(steps - Math.Round(steps)) < 0.000001 AndAlso number <= level.Item3
                    Dim zeroDrawnAgain As Boolean = number = Int(number) AndAlso number <= 100
                    Assert.True(onStep OrElse zeroDrawnAgain, level.Item1 & ": " & number)
                    decimals = decimals Or number <> Int(number)
                Next
                ' Fifty draws must show at least one fraction on levels 2 and 3 and none on level
                ' 1.
                Assert.Equal(level.Item1 > 1, decimals)
            Next
        End Using
    End Sub

    <Theory>
    <InlineData("laenge", 10, "m dm cm mm")>
    <InlineData("flaeche", 100, "m² dm² cm² mm²")>
    <InlineData("gewicht", 1000, "t kg g mg")>
    <InlineData("volumen", 1000, "m³ dm³ cm³ mm³")>
    Sub TheAnswerIsTheNumberTimesTheFactorBetweenTwoDifferentUnits(ByVal name As String, ByVal factor As Decimal, ByVal units As String)
        ' Units are listed from largest to smallest, so a higher index is a smaller unit.
        Dim unit As String() = units.Split(" "c)
        Using trainer As Form = Open(name)
            For level = 1 To 3
                ChooseLevel(trainer, level)
                For i = 1 To 100
                    Click(trainer, "Button2")
                    Dim source As Integer = Array.IndexOf(unit, Box(trainer, "TextBox2").Text)
                    Dim target As Integer = Array.IndexOf(unit, Box(trainer, "TextBox4").Text)
                    Assert.NotEqual(source, target)
                    ' For laenge, m (index 0) to cm (index 2) gives 10^2 = 100, so 3 m becomes 300
                    ' cm. The reverse direction gives 10^-2.
                    Dim expected As Decimal = CDec(Box(trainer, "TextBox1").Text) * CDec(Math.Pow(factor, target - source))
                    Dim answer As Decimal = CDec(Box(trainer, "TextBox10").Text)
                    ' The tolerance is relative, one part in 10^12 of the expected value. An
                    ' expected value of 0 therefore needs an exact match.
                    Assert.True(Math.Abs(answer - expected) <= Math.Abs(expected) / 1000000000000D, answer & " <> " & expected)
                Next
            Next
        End Using
    End Sub
End Class
