' Stand-in for CRSql80, which turns the code's SQL into the database's own; the real one can't be
' had here. This one writes SQLite's.
Imports System.Globalization
Imports System.Text
Imports System.Text.RegularExpressions

Namespace CRSql80

    ''' <summary>
    ''' Markers: %n an integer; #n a decimal written in the current culture; $[text] a string;
    ''' @dd/mm/yyyy a date, and a bare @ NULL. Anything else is copied as it stands.
    ''' </summary>
    Public Class CRSql
        Public Property CR_SQLGerado As String = ""
        Public Property CR_MsgErro As String = ""

        Public Function CR_Traduz(ByVal sSQL As String, ByVal fExibeErro As Boolean) As Boolean
            Dim sb As New StringBuilder
            Dim sDecimal As String = Regex.Escape(CultureInfo.CurrentCulture.NumberFormat.NumberDecimalSeparator)
            Dim i As Integer = 0
            Dim m As Match
            CR_SQLGerado = ""
            CR_MsgErro = ""
            While i < sSQL.Length
                Select Case sSQL(i)
                    Case "%"c
                        m = New Regex("\G-?\d+").Match(sSQL, i + 1)
                        If Not m.Success Then Return fErro(sSQL, i)
                        sb.Append(m.Value)
                    Case "#"c
                        m = New Regex("\G-?\d+(" & sDecimal & "\d+)?").Match(sSQL, i + 1)
                        If Not m.Success Then Return fErro(sSQL, i)
                        sb.Append(Double.Parse(m.Value).ToString(CultureInfo.InvariantCulture))
                    Case "$"c
                        m = New Regex("\G\[(.*?)\](?=[,)\s]|$)", RegexOptions.Singleline).Match(sSQL, i + 1)
                        If Not m.Success Then Return fErro(sSQL, i)
                        sb.Append("'").Append(m.Groups(1).Value.Replace("'", "''")).Append("'")
                    Case "@"c
                        m = New Regex("\G(\d\d/\d\d/\d{4})?(?=[,)\s]|$)").Match(sSQL, i + 1)
                        Dim dData As Date
                        If Not m.Success OrElse (m.Length > 0 AndAlso Not Date.TryParseExact(m.Value, "dd/MM/yyyy", CultureInfo.InvariantCulture, DateTimeStyles.None, dData)) Then Return fErro(sSQL, i)
                        sb.Append(If(m.Length = 0, "NULL", dData.ToString("\'yyyy-MM-dd\'")))
                    Case Else
                        sb.Append(sSQL(i))
                        i += 1
                        Continue While
                End Select
                i = m.Index + m.Length
            End While
            CR_SQLGerado = sb.ToString()
            Return True
        End Function

        Private Function fErro(ByVal sSQL As String, ByVal iPosicao As Integer) As Boolean
            CR_MsgErro = "Marcador inválido na posição " & (iPosicao + 1) & ": " & sSQL.Substring(iPosicao)
            Return False
        End Function
    End Class

End Namespace
