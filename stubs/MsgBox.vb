' Stand-in for part of Visual Basic's runtime under Mono: MsgBox asked from a worker thread.
' Mono's drawing library (libgdiplus with pango) cannot draw from two threads at once and corrupts
' its memory when a worker's message box is drawn beside the main window. So a worker's message
' box is shown on the thread of the program's window, and the worker waits for the answer, as it
' waits for its own box on Windows. On that thread MsgBox is the runtime's own. It is compiled
' into the program (see src/Szinkronizalas.vbproj).
Public Module MonoMsgBox

    Public Function MsgBox(ByVal Prompt As Object, Optional ByVal Buttons As MsgBoxStyle = MsgBoxStyle.OkOnly, Optional ByVal Title As Object = Nothing) As MsgBoxResult
        Dim ablak As Form = Application.OpenForms("Form1")
        If ablak IsNot Nothing AndAlso ablak.InvokeRequired Then
            Return CType(ablak.Invoke(Function() Interaction.MsgBox(Prompt, Buttons, Title)), MsgBoxResult)
        End If
        Return Interaction.MsgBox(Prompt, Buttons, Title)
    End Function
End Module
