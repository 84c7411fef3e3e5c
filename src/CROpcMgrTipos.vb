''' <summary>Types and constants that the option definitions and the screen share.</summary>
Module CROpcMgrTipos

    ' Type codes of an option's value, as fMostraTela and fMontaOpcao read Tipo; they equal
    ' CRLib80.crEnumtipoCampo, which oOpcModulo.Salva compares with the same Tipo.
    Public Const D_STRING As Short = 0
    Public Const D_INTEGER As Short = 1
    Public Const D_CURRENCY As Short = 2
    Public Const D_DATE As Short = 3

    Public Const CHAR_0 As String = "0"
    Public Const CHAR_1 As String = "1"
    Public Const CHAR_2 As String = "2"
    Public Const CHAR_10 As String = "10"
    Public Const CHAR_30 As String = "30"

End Module

''' <summary>
''' One option of a module. Opcoes holds the labels of a choice option, indexed by the stored
''' value; it is a class so that each entry made by VB6ArrayMethods.Redim6 has its own labels.
''' </summary>
Class TD_OpcNodes
    Public NomeOpcao As String
    Public Mascara As String
    Public Tamanho As Short
    Public Tipo As Short
    Public Acesso As Short
    Public Comentario As String
    Public [Default] As String
    Public Valor As String
    Public Opcoes(4) As String
End Class

''' <summary>The value being saved, in the field of its type.</summary>
Structure TD_Opcao
    Public ValorString As String
    Public ValorInt As Short
    Public ValorDec As Double
    Public ValorData As String
End Structure
