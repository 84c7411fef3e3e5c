' Stand-in for CRAudit80, the audit trail of the screen's maker; the real one can't be had here.
' Each entry is a line, with date and time, appended to auditoria.log in the current directory.
Imports System.IO

Namespace CRAudit80

    Public Class CRTrilhaAuditoria
        Public Const Arquivo As String = "auditoria.log"

        Public Sub CR_Registra(ByVal sTexto As String)
            File.AppendAllText(Arquivo, Now.ToString("dd/MM/yyyy HH:mm:ss") & " " & sTexto & Environment.NewLine)
        End Sub
    End Class

End Namespace
