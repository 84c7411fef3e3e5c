' Maps rows of the SIS_OPCAO_MODULO table, keyed by module number and option number, onto
' properties, and reads, saves and deletes them through an ADODB connection the caller supplies.
' Each operation builds a query in a marked-up dialect (values prefixed with %, # or @, or wrapped
' in $[ ]), passes it to oSql.CR_Traduz and runs the translated text from oSql.CR_SQLGerado.
' MontaSet opens a recordset and copies its first row into the fields through sMoveDados, and
' LeProximo walks the remaining rows with the same copy step. Results are reported through Retorno
' (0 success, 1 no row, 2 failure) and the CodErro, MsgErro and TipoErro properties rather than by
' raising.
Option Strict Off
Option Explicit On

Imports CRLib80
Imports CRLib80.CRLib
Imports ADODB
Imports CRSql80.CRSql
Imports VBLibrary.VB6VariantMethods

Friend Class oOpcModulo
	Implements System.IDisposable


    ''' <summary>
    ''' Supplied through BD and never opened or closed here. It must be set before MontaSet, Salva
    ''' or Exclui, otherwise Execute fails and the operation ends with Retorno 2.
    ''' </summary>
    Private mvarCn As ADODB.Connection = Nothing 'local copy
    ''' <summary>
    ''' The cursor MontaSet leaves open; LeProximo advances it and sMoveDados reads its current row.
    ''' </summary>
    Private mvarDset As ADODB.Recordset = Nothing 'local copy
    ''' <summary>
    ''' 0 means the operation succeeded, 1 means no row was found or the cursor reached its end, and
    ''' 2 means a translation or runtime failure.
    ''' </summary>
    Private mvarRetorno As Short
    ''' <summary>
    ''' When True, MontaSet ignores NroOpcao and returns every option of the module, sorted by
    ''' option number.
    ''' </summary>
    Private mvarTotalSet As Boolean
    Private mvarOrdemSet As Short
    ' Define como invalido o TipoBanco para controlar as
    ' definições de comando SQL para os diferentes tipos de
    ' banco de dados
    Private mvarTipoBanco As Short = -1
    Private mcfgNroModulo As Short
    Private mcfgNroOpcao As Short
    Private mcfgValorString As String = ""
    Private mcfgValorInt As Short
    Private mcfgValorDec As Double
    Private mcfgValorData As String
    Private mcfgTipo As Short

    Public Property NroModulo() As Short
        Get
            NroModulo = mcfgNroModulo
        End Get
        Set(ByVal Value As Short)
            mcfgNroModulo = Value
        End Set
    End Property

    Public Property NroOpcao() As Short
        Get
            NroOpcao = mcfgNroOpcao
        End Get
        Set(ByVal Value As Short)
            mcfgNroOpcao = Value
        End Set
    End Property

    Public Property ValorString() As String
        Get
            ValorString = mcfgValorString
        End Get
        Set(ByVal Value As String)
            mcfgValorString = Value
        End Set
    End Property

    Public Property ValorInt() As Short
        Get
            ValorInt = mcfgValorInt
        End Get
        Set(ByVal Value As Short)
            mcfgValorInt = Value
        End Set
    End Property

    Public Property ValorDec() As Double
        Get
            ValorDec = mcfgValorDec
        End Get
        Set(ByVal Value As Double)
            mcfgValorDec = Value
        End Set
    End Property

    Public Property ValorData() As String
        Get
            ValorData = mcfgValorData
        End Get
        Set(ByVal Value As String)
            mcfgValorData = Value
        End Set
    End Property

    Public Property Tipo() As Short
        Get
            Tipo = mcfgTipo
        End Get
        Set(ByVal Value As Short)
            mcfgTipo = Value
        End Set
    End Property

    Public Property BD() As ADODB.Connection
        Get
            BD = mvarCn
        End Get
        Set(ByVal value As ADODB.Connection)
            mvarCn = value
            ' Assigning a connection turns on whole-module mode, so a caller that wants a single
            ' option must set TotalSet to False after setting BD, not before.
            mvarTotalSet = True
        End Set
    End Property

    Public ReadOnly Property Retorno() As Short
        Get
            Retorno = mvarRetorno
        End Get
    End Property

    Public WriteOnly Property TotalSet() As Boolean
        Set(ByVal value As Boolean)
            mvarTotalSet = value
        End Set
    End Property

    Public WriteOnly Property TipoBanco() As Short
        Set(ByVal value As Short)
            mvarTipoBanco = value
        End Set
    End Property

    Public WriteOnly Property OrdemSet() As Short
        Set(ByVal value As Short)
            mvarOrdemSet = value
        End Set
    End Property

    ''' <summary>
    ''' Set together with Retorno 2 on each failure: translation failures give 1019 and crSQL, and
    ''' runtime errors give Err.Number and crAPLICACAO. CodErro and TipoErro are never reset, and
    ''' MsgErro is cleared only by Salva, so a successful call leaves the values from the last
    ''' failure in place.
    ''' </summary>
    Private mvarCodErro As Integer
    Private mvarMsgErro As String = ""
    Private mvarTipoErro As CRLib80.crEnumTipoErro

    Public ReadOnly Property CodErro() As Integer
        Get
            ' Retorna o 'Codigo do Erro' interno, útil pra descobrir
            ' situações específicas de erro
            ' Ex: oBanco.Salva()
            '     If oBanco.CodErro = 3022 Then
            '        gDll.Msg_Aviso("Registro a atualizar, já existe")
            '     End If
            '-------------------------------------------------------------------
            CodErro = mvarCodErro
        End Get
    End Property

    Public ReadOnly Property MsgErro() As String
        Get
            ' Retorna a 'MensagemdeErro' interna, caso voce não consiga identificar
            ' uma situação específica pelo CodigoInterno de erro
            ' Ex: oBanco.Salva()
            '     If oBanco.Retorno <> cBanco_Ok Then
            '        gDll.Msg_Aviso(oBanco.MsgErro)
            '     End If
            '-------------------------------------------------------------------
            MsgErro = mvarMsgErro
        End Get
    End Property

    Public ReadOnly Property TipoErro() As CRLib80.crEnumTipoErro
        Get
            ' Retorna o 'Tipo do Erro'. Pode ser uma List, SQL ou Aplicacao
            ' Normalmente voce utiliza para identificar o tipo do erro e chamar
            ' uma outra função para exibir ou lidar com este erro de uma forma automatica
            ' Ex: oBanco.Salva()
            '     If oBanco.Retorno <> cBanco_Ok Then
            '        gDll.ShowError(oLib.UltimoErro)
            '     End If
            '-------------------------------------------------------------------
            TipoErro = mvarTipoErro
        End Get
    End Property

    Public Sub MontaSet()

        On Error GoTo Erro_MontaSet

        Dim sSQL As String

        sSQL = "SELECT * FROM SIS_OPCAO_MODULO"

        ' The previous cursor is dropped before the new query, so LeProximo cannot continue an
        ' earlier result.
        mvarDset = Nothing
        mvarDset = New ADODB.Recordset

        ' *----------------------------------------------------------
        ' Inicia a montagem do FILTRO da query -----------------------
        ' *----------------------------------------------------------

        sSQL = sSQL & " WHERE cfgNroModulo =%" & mcfgNroModulo

        ' Example: module 3, option 7 and TotalSet False give WHERE cfgNroModulo =%3 AND
        ' cfgNroOpcao =%7. With TotalSet True the clause becomes WHERE cfgNroModulo =%3 ORDER BY
        ' cfgNroOpcao.
        If Not (mvarTotalSet) Then

            sSQL = sSQL & " AND cfgNroOpcao =%" & mcfgNroOpcao

        Else

            sSQL = sSQL & " ORDER BY cfgNroOpcao"

        End If

        ' *----------------------------------------------------------
        ' TRADUZ A QUERY:
        ' *----------------------------------------------------------

        If oSql.CR_Traduz(sSQL, False) Then
            ' SQL traduziu normalmente

            mvarDset = mvarCn.Execute(oSql.CR_SQLGerado, , 0)

        Else
            'Erro na Query

            mvarCodErro = 1019
            ' The translator's own message is kept, and the crSQL type separates this case from
            ' runtime errors caught at Erro_MontaSet.
            mvarMsgErro = oSql.CR_MsgErro
            mvarTipoErro = crEnumTipoErro.crSQL

            mvarRetorno = 2

            Exit Sub

        End If

        ' An empty result leaves the property fields as they were, so callers must check for
        ' Retorno 1 before reading them.
        If mvarDset.EOF Then
            'Registro nao encontrado

            mvarRetorno = 1
            Exit Sub

        End If

        ' move os dados
        Call sMoveDados()

        Exit Sub

Erro_MontaSet:

        ' Runtime errors land here, including running a query on a connection that was never set
        ' through BD.
        mvarCodErro = Err.Number
        mvarMsgErro = Err.Description
        mvarTipoErro = crEnumTipoErro.crAPLICACAO

        mvarRetorno = 2
        Exit Sub

    End Sub

    ''' <summary>
    ''' Writes the current key pair as an upsert. A SELECT on both keys chooses between INSERT and
    ''' UPDATE, and only the value column that matches Tipo carries data while the other value
    ''' columns are written as zero or NULL.
    ''' </summary>
    Public Sub Salva()

        On Error GoTo Erro_Salva

        Dim sSQL As String
        Dim rs As ADODB.Recordset

        ' -----------------------------------------------------------------------------
        ' SALVA oOpcModulo
        ' -----------------------------------------------------------------------------

        mvarMsgErro = ""

        ' Verifica se o registro ja existe
        sSQL = "SELECT * FROM SIS_OPCAO_MODULO"
        sSQL = sSQL & " WHERE cfgNroModulo =%" & mcfgNroModulo
        sSQL = sSQL & " AND cfgNroOpcao =%" & mcfgNroOpcao

        If oSql.CR_Traduz(sSQL, False) Then
            ' SQL traduziu normalmente
            rs = mvarCn.Execute(oSql.CR_SQLGerado, , 0)
        Else
            'Erro na Query
            mvarCodErro = 1019
            mvarMsgErro = oSql.CR_MsgErro
            mvarTipoErro = crEnumTipoErro.crSQL
            mvarRetorno = 2
            Exit Sub
        End If

        ' No existing row, so insert. Example: module 3, option 7, Tipo crCriteriaInteger and
        ' ValorInt 5 append %3,%7,%Tipo and then ,NULL,%5,%0,NULL) to the VALUES list.
        If rs.EOF Then
            ' INSERT !!!
            ' Monta INSERT INTO SIS_OPCAO_MODULO...
            sSQL = "INSERT INTO SIS_OPCAO_MODULO "

            sSQL = sSQL & "(cfgNroModulo,cfgNroOpcao,cfgTipo,cfgValorString,cfgValorInt,"
            sSQL = sSQL & "cfgValorDec,cfgValorData) VALUES ("

            sSQL = sSQL & "%" & mcfgNroModulo & ",%" & mcfgNroOpcao & ",%" & mcfgTipo

            Select Case mcfgTipo

                Case crEnumtipoCampo.crCriteriaString

                    sSQL = sSQL & ",$[" & mcfgValorString & "],%0,#0,NULL)"

                Case crEnumtipoCampo.crCriteriaInteger

                    sSQL = sSQL & ",NULL,%" & mcfgValorInt & ",%0,NULL)"

                Case crEnumtipoCampo.crCriteriaDouble

                    sSQL = sSQL & ",NULL,%0,#" & mcfgValorDec & ",NULL)"

                Case crEnumtipoCampo.crCriteriaData

                    sSQL = sSQL & ",NULL,%0,#0,@" & mcfgValorData & ")"

            End Select

        Else
            ' UPDATE !!!
            ' Monta o Update...
            sSQL = "UPDATE SIS_OPCAO_MODULO"

            ' The UPDATE rewrites all four value columns, so a row whose Tipo changes keeps no old
            ' value in its previous column. cfgTipo and the WHERE on both keys are appended after
            ' the Select.
            Select Case mcfgTipo

                Case crEnumtipoCampo.crCriteriaString

                    sSQL = sSQL & " SET cfgValorString =$[" & mcfgValorString
                    sSQL = sSQL & "],cfgValorInt=%0,cfgValorDec=#0,cfgValorData=NULL"

                Case crEnumtipoCampo.crCriteriaInteger

                    sSQL = sSQL & " SET cfgValorInt=%" & mcfgValorInt
                    sSQL = sSQL & ",cfgValorString=NULL,cfgValorDec=#0,cfgValorData=NULL"

                Case crEnumtipoCampo.crCriteriaDouble

                    sSQL = sSQL & " SET cfgValorDec=#" & mcfgValorDec
                    sSQL = sSQL & ",cfgValorString=NULL,cfgValorInt=%0,cfgValorData=NULL"

                Case crEnumtipoCampo.crCriteriaData

                    sSQL = sSQL & " SET cfgValorData=@" & mcfgValorData
                    sSQL = sSQL & ",cfgValorString=NULL,cfgValorInt=%0,cfgValorDec=#0"

            End Select

            sSQL = sSQL & ",cfgTipo=%" & mcfgTipo
            sSQL = sSQL & " WHERE cfgNroModulo =%" & mcfgNroModulo
            sSQL = sSQL & " AND cfgNroOpcao =%" & mcfgNroOpcao

        End If

        If oSql.CR_Traduz(sSQL, False) Then
            ' SQL traduziu normalmente
            mvarCn.Execute(oSql.CR_SQLGerado, , -1)
        Else
            'Erro na Query
            mvarCodErro = 1019
            mvarMsgErro = oSql.CR_MsgErro
            mvarTipoErro = crEnumTipoErro.crSQL
            mvarRetorno = 2
            GoTo Fim_Salva
        End If

        ' Reached only after the write has executed. Both failure paths jump past this line with
        ' Retorno already set to 2.
        mvarRetorno = 0

Fim_Salva:

        ' Fim_Salva is shared by the success path, the translation failure and the error handler,
        ' so rs is released on each of them.
        rs = Nothing

        Exit Sub

Erro_Salva:

        mvarCodErro = Err.Number
        mvarMsgErro = Err.Description
        mvarTipoErro = crEnumTipoErro.crAPLICACAO

        mvarRetorno = 2

        ' Resume, rather than GoTo, clears the active error before the cleanup runs.
        Resume Fim_Salva

    End Sub

    ''' <summary>
    ''' Copies the cursor's current row into the property fields. MontaSet and LeProximo position
    ''' the cursor first and rely on this routine to set Retorno 0.
    ''' </summary>
    Private Sub sMoveDados()

        On Error GoTo Erro_MoveDados

        ' -----------------------------------------------------------------------------
        ' MOVE DADOS PARA AS PROPRIEDADES
        ' -----------------------------------------------------------------------------

        If mvarDset Is Nothing Then
            ' nao retornou dados

            mvarRetorno = 1
            Exit Sub

        End If

        If mvarDset.EOF Then
            ' nao retornou dados

            mvarRetorno = 1
            Exit Sub

        End If

        ' -----------------------------------------------------------------------------------
        If IsNull6(mvarDset.Fields("cfgNroModulo").Value) Then
            ' A null numeric column becomes 0, so a 0 read here cannot be told apart from a stored
            ' 0.
            mcfgNroModulo = 0
        Else
            mcfgNroModulo = mvarDset.Fields("cfgNroModulo").Value
        End If

        If IsNull6(mvarDset.Fields("cfgNroOpcao").Value) Then
            mcfgNroOpcao = 0
        Else
            mcfgNroOpcao = mvarDset.Fields("cfgNroOpcao").Value
        End If

        If IsNull6(mvarDset.Fields("cfgTipo").Value) Then
            mcfgTipo = 0
        Else
            mcfgTipo = mvarDset.Fields("cfgTipo").Value
        End If

        ' Para coringar o nulo da string
        mcfgValorString = "" & mvarDset.Fields("cfgValorString").Value

        If IsNull6(mvarDset.Fields("cfgValorInt").Value) Then
            mcfgValorInt = 0
        Else
            mcfgValorInt = mvarDset.Fields("cfgValorInt").Value
        End If

        If IsNull6(mvarDset.Fields("cfgValorDec").Value) Then
            mcfgValorDec = 0
        Else
            ' The decimal is passed through oDll.CR_fFormataValor before it is stored in the
            ' Double field.
            mcfgValorDec = oDll.CR_fFormataValor(mvarDset.Fields("cfgValorDec").Value)
        End If

        If IsNull6(mvarDset.Fields("cfgValorData").Value) Then
            ' The date is held as text, so a null becomes an empty string rather than 0.
            mcfgValorData = ""
        Else
            mcfgValorData = mvarDset.Fields("cfgValorData").Value
        End If

        ' -----------------------------------------------------------------------------------

        mvarRetorno = 0
        Exit Sub

Erro_MoveDados:

        ' A failure part-way through, such as a missing column or a value too large for Short,
        ' gives Retorno 2 with the fields copied before it already overwritten.
        mvarCodErro = Err.Number
        mvarMsgErro = Err.Description
        mvarTipoErro = crEnumTipoErro.crAPLICACAO

        mvarRetorno = 2

    End Sub

    ''' <summary>
    ''' Deletes by both keys. Retorno 0 means the statement ran, not that a row existed, because a
    ''' DELETE that matches nothing does not fail.
    ''' </summary>
    Public Sub Exclui()

        On Error GoTo Erro_Exclui

        Dim sSQL As String

        ' -----------------------------------------------------------------------------
        ' EXCLUI oOpcModulo
        ' -----------------------------------------------------------------------------
        sSQL = "DELETE FROM SIS_OPCAO_MODULO"
        sSQL = sSQL & " WHERE cfgNroModulo =%" & mcfgNroModulo
        sSQL = sSQL & " AND cfgNroOpcao =%" & mcfgNroOpcao

        If oSql.CR_Traduz(sSQL, False) Then
            'SQL traduziu normalmente
            mvarCn.Execute(oSql.CR_SQLGerado, , -1)
        Else
            'Erro na Query
            mvarCodErro = 1019
            mvarMsgErro = oSql.CR_MsgErro
            mvarTipoErro = crEnumTipoErro.crSQL
            mvarRetorno = 2
            Exit Sub
        End If

        mvarRetorno = 0

        Exit Sub

Erro_Exclui:

        mvarCodErro = Err.Number
        mvarMsgErro = Err.Description
        mvarTipoErro = crEnumTipoErro.crAPLICACAO

        mvarRetorno = 2

    End Sub

    Public Sub LeProximo()

        ' A failure in MoveNext is not reported here; sMoveDados has its own handler and sets
        ' Retorno for the copied row.
        On Error Resume Next

        ' Before any MontaSet the cursor is Nothing, which reports no row. A typical loop calls
        ' MontaSet with TotalSet on, then calls LeProximo while Retorno stays 0.
        If mvarDset Is Nothing Then
            mvarRetorno = 1
            Exit Sub
        End If

        mvarDset.MoveNext()

        If mvarDset.EOF Then
            mvarRetorno = 1
            Exit Sub

        End If

        ' MOVE DADOS
        Call sMoveDados()


    End Sub

    Private Sub Class_Initialize_VB6()

    End Sub

    Private Sub Class_Terminate_VB6()

        On Error Resume Next

        ' Only the recordset is released; the connection set through BD is left to whoever
        ' supplied it.
        mvarDset = Nothing

    End Sub

    Public Sub New()
        MyBase.New()
        ' The initializer hook is empty, so the fields keep their declared defaults, with TotalSet
        ' False until BD is assigned.
        Class_Initialize_VB6()
    End Sub

    'IDisposable
    Public Sub Dispose() Implements System.IDisposable.Dispose
        Dispose(True)
        GC.SuppressFinalize(Me)
    End Sub

    Protected Overridable Sub Dispose(ByVal disposing As Boolean)
        ' The disposing flag is not consulted, so explicit disposal and any other caller run the
        ' same release.
        Class_Terminate_VB6()
    End Sub
End Class
