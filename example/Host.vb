' Example host module. Usage: Host.exe <database file> <module number> <module name> <user level>
' Opens the database file, creating table SIS_OPCAO_MODULO from the shipped schema when it is
' absent, and opens the options screen of that module for that user level.
Imports System.IO

Module Host

    Sub Main(ByVal args() As String)
        Dim cn As New ADODB.Connection
        cn.Open("Data Source=" & args(0))
        If cn.Execute("SELECT name FROM sqlite_master WHERE name = 'SIS_OPCAO_MODULO'").EOF Then
            cn.Execute(File.ReadAllText(Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "SIS_OPCAO_MODULO.sql")))
        End If
        CROpcMgr80.CROpcMgr.OPC_MostraOpcoes(cn, CShort(args(1)), args(2), CShort(args(3)), True)
    End Sub

End Module
