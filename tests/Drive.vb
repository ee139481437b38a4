''' <summary>
''' Opens a trainer as Program does and works it through its own buttons and text boxes.
''' </summary>
Module Drive
    Function Open(ByVal name As String) As Form
        Dim trainer As Form = Program.Trainer(name)
        trainer.Show()
        Application.DoEvents()
        Return trainer
    End Function

    Function Box(ByVal trainer As Form, ByVal name As String) As Control
        Return trainer.Controls.Find(name, True)(0)
    End Function

    Sub Click(ByVal trainer As Form, ByVal name As String)
        Dim button As Object = Box(trainer, name)
        button.PerformClick()
        Application.DoEvents()
    End Sub

    ''' <summary>Clicks a level as the mouse does: the radio button takes focus, then the click.</summary>
    Sub ChooseLevel(ByVal trainer As Form, ByVal level As Integer)
        Box(trainer, "RadioButton" & level).Focus()
        Click(trainer, "RadioButton" & level)
    End Sub

    ''' <summary>Types the answer and clicks Kontrolle.</summary>
    Sub Check(ByVal trainer As Form, ByVal answer As String)
        Box(trainer, "TextBox3").Text = answer
        Click(trainer, "Button3")
    End Sub

    ''' <summary>Hands an Enter key press to the focused control, as the message loop does.</summary>
    Sub PressEnter(ByVal trainer As Form)
        Dim focused As Control = trainer.ActiveControl
        focused.PreProcessMessage(Message.Create(focused.Handle, &H100, New IntPtr(Keys.Enter), IntPtr.Zero))
        Application.DoEvents()
    End Sub
End Module
