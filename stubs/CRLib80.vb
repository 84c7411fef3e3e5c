' Stand-in for CRLib80, the general library of the screen's maker; the real one can't be had
' here. It holds only the members the screen and oOpcModulo call.
Imports System.Globalization

Namespace CRLib80

    Public Enum crEnumTipoErro
        crSQL = 1
        crAPLICACAO = 2
    End Enum

    ''' <summary>Field types; equal to the option type codes D_STRING to D_DATE.</summary>
    Public Enum crEnumtipoCampo
        crCriteriaString = 0
        crCriteriaInteger = 1
        crCriteriaDouble = 2
        crCriteriaData = 3
    End Enum

    Public Class CRBiblioteca
        ''' <summary>The Double of a decimal as the database returns it.</summary>
        Public Function CR_fFormataValor(ByVal value As Object) As Double
            Return Convert.ToDouble(value, CultureInfo.InvariantCulture)
        End Function

        ''' <summary>True for a valid date written dd/mm/yyyy.</summary>
        Public Function CR_fIsDate(ByVal sData As String) As Boolean
            Return Date.TryParseExact(sData, "dd/MM/yyyy", CultureInfo.InvariantCulture, DateTimeStyles.None, Nothing)
        End Function
    End Class

End Namespace
