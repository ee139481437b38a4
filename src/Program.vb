''' <summary>
''' The start: runs the trainer named by the first argument (laenge, flaeche, gewicht or volumen),
''' laenge when none is given.
''' </summary>
Public Module Program
    Public Function Trainer(ByVal name As String) As Form
        Select Case name
            Case "flaeche" : Return New flaeche
            Case "gewicht" : Return New gewicht
            Case "volumen" : Return New volumen
        End Select
        Return New laenge
    End Function

    Sub Main(ByVal args() As String)
        Application.Run(Trainer(If(args.Length > 0, args(0), "laenge")))
    End Sub
End Module
