' Stand-in for the Windows shell behind Process.Start(address): Mono 6.8 finds xdg-open but then
' gives up, so an address never reaches a browser or mail program. The program's Process calls bind
' to this class (the project's own class wins over the framework's of the same name); it hands the
' address to xdg-open on PATH, as the shell would to the default program, and hands everything else
' on to the framework's Process.
Namespace System.Diagnostics

Public Class Process
    Private Shared ReadOnly FrameworkProcess As Type = GetType(ProcessStartInfo).Assembly.GetType("System.Diagnostics.Process")

    Public Shared Function Start(ByVal fileName As String) As Object
        Dim psi As New ProcessStartInfo("xdg-open", """" & fileName & """") With {.UseShellExecute = False}
        Return FrameworkProcess.GetMethod("Start", New Type() {GetType(ProcessStartInfo)}).Invoke(Nothing, New Object() {psi})
    End Function

    Public Shared Function GetCurrentProcess() As Object
        Return FrameworkProcess.GetMethod("GetCurrentProcess", Type.EmptyTypes).Invoke(Nothing, Nothing)
    End Function
End Class

End Namespace
