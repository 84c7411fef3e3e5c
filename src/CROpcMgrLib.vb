Imports VBLibrary

''' <summary>
''' Option definitions for every module, one TD_OpcNodes entry per setting. OPC_sSetaOpcoes clears
''' vOpcNode and refills it for the module code it receives. Module codes with no Case below, such
''' as 5, 10 or 11, leave the array cleared with no entries, so callers must handle an empty list.
''' An entry's position is its identity. Help texts cite other entries by number counting from 1,
''' and on choice entries the stored value is the Opcoes index. Under On Error Resume Next any
''' statement that raises is skipped and the next one runs, so this routine never raises an error to
''' its caller.
''' </summary>
Module CROpcMgrLib

    ''' <summary>
    ''' Created with New the first time the module is used, unlike the three library objects
    ''' declared below.
    ''' </summary>
    Public oAudit As New CRAudit80.CRTrilhaAuditoria

    ''' <summary>
    ''' Declared without New, so this and the next two references stay Nothing until something
    ''' assigns them.
    ''' </summary>
    Public oDll As CRLib80.CRBiblioteca
    Public oSql As CRSql80.CRSql
    Public oErro As CRErro80.CRGerenciadorDeErros

    'Cont.
    Public oOpcMod As oOpcModulo

    'Usadas internamente
    Public gfResultado As Boolean
    ''' <summary>
    ''' Result of OPC_sSetaOpcoes: one TD_OpcNodes per option of the module last requested. Each
    ''' call replaces the whole array, so a caller must read it before requesting another module.
    ''' </summary>
    Public vOpcNode() As TD_OpcNodes
    Public Opcao As TD_Opcao

    'informações para impressão de cabeçalho e rodapé do cadastro.
    Public giUserNivel As Short
    Public gsNomeModulo As String = ""
    ''' <summary>
    ''' Has the same Short type as the pModulo code that OPC_sSetaOpcoes takes, but that routine
    ''' chooses its Case from its argument and never reads this field, so setting giNroModulo alone
    ''' does not change which options are built.
    ''' </summary>
    Public giNroModulo As Short
    ''' <summary>
    ''' Starts as an empty string rather than Nothing, like gsNomeModulo, so code that reads it
    ''' before any assignment gets an empty String back instead of a null reference.
    ''' </summary>
    Public gsCdCustom As String = ""

    ''' <summary>
    ''' A Boolean that keeps its default of False until something assigns it. OPC_sSetaOpcoes
    ''' neither reads nor writes it, so the option arrays it builds are the same whatever this flag
    ''' holds.
    ''' </summary>
    Public gfMostraTitulo As Boolean


    ' Função recriada em 07/01/2003
    ' Incluídas novas opções e alterados textos.
    Sub OPC_sSetaOpcoes(ByVal pModulo As Short)
        'Preenche vetor com os dados para apresentação

        'Trata possíveis erros
        On Error Resume Next

        'Limpa vetor
        VB6ArrayMethods.Erase6(vOpcNode)

        'Seleciona módulo
        Select Case pModulo

            'opcoes do módulo de Pessoal
            Case 1

                ' Pessoal fills entries 0 to 6. The upper bound given here matches the highest
                ' index set below, so adding an option means raising this bound as well.
                VB6ArrayMethods.Redim6(vOpcNode, 0, 6)

                ' Single-digit choice entries use mask "#" and Tamanho 1, which allows one
                ' character. Such an entry can therefore offer at most ten choices, 0 to 9.
                vOpcNode(0).NomeOpcao = "Código da Lotação é"
                ' The "#" mask and the Tamanho below work as a pair. The mask admits the digit
                ' typed, Tamanho caps the width, and together they keep the stored value an Opcoes
                ' index.
                vOpcNode(0).Mascara = "#"
                vOpcNode(0).Tamanho = 1
                ' Tipo D_INTEGER marks the stored value as a number, the index of the chosen
                ' Opcoes label, not the label text itself. Every single-digit choice entry in this
                ' routine uses this type.
                vOpcNode(0).Tipo = D_INTEGER
                ' Acesso is 1 on every entry of every module except Proteções, where the
                ' access-control entries set 0. A new entry outside Proteções should follow the
                ' same value as its neighbours.
                vOpcNode(0).Acesso = 1
                ' The "value-label" list at the start of Comentario repeats the Opcoes labels by
                ' index. When a choice is added or renamed, both must be kept in step.
                vOpcNode(0).Comentario = "0-Livre, 1-Hierárquico"
                ' Index 0 is the Livre label and index 1 the Hierárquico label, so a stored 1
                ' means structured numeric lotação codes.
                vOpcNode(0).Opcoes(0) = "Livre (não estruturado, alfanumérico)"
                vOpcNode(0).Opcoes(1) = "Hierárquico (estruturado, numérico.)"
                ' Default is CHAR_0, the same constant used on every Pessoal entry except entry 6,
                ' which uses CHAR_1.
                vOpcNode(0).Default = CHAR_0

                vOpcNode(1).NomeOpcao = "Vinculação Lotação x GPS"
                vOpcNode(1).Mascara = "#"
                vOpcNode(1).Tipo = D_INTEGER
                vOpcNode(1).Tamanho = 1
                vOpcNode(1).Acesso = 1
                ' The parenthesis opened in this first fragment is closed only by the last
                ' fragment appended below. The pieces must therefore stay in this order, or the
                ' help text ends with the bracket left open.
                vOpcNode(1).Comentario = "0-Não, 1-Sim (Se assinalado com 0 as Lotações e GPS são independentes"
                ' Long help texts are built by appending fragments. Each fragment starts with a
                ' space, or the previous one ends with one, otherwise words run together.
                vOpcNode(1).Comentario = vOpcNode(1).Comentario & " não tendo relação."
                vOpcNode(1).Comentario = vOpcNode(1).Comentario & " O assinalamento com 1 indica que há um vínculo"
                vOpcNode(1).Comentario = vOpcNode(1).Comentario & " automatico entre lotação e GPS, sempre que é alterada"
                vOpcNode(1).Comentario = vOpcNode(1).Comentario & " um código de lotação no Cadastro de Pessoal é"
                ' Closing fragment of the help text. It also ends the parenthesis that the first
                ' fragment opened.
                vOpcNode(1).Comentario = vOpcNode(1).Comentario & " buscado automaticamente o código de GPS vinculado.)"
                ' Stored 1, the Sim label, turns on the automatic lookup of the linked GPS code
                ' whenever a lotação code changes in the Cadastro de Pessoal, per the help text.
                ' Stored 0 keeps the two independent.
                vOpcNode(1).Opcoes(0) = "Não"
                vOpcNode(1).Opcoes(1) = "Sim"
                vOpcNode(1).Default = CHAR_0

                vOpcNode(2).NomeOpcao = "Vinculação Lotação x Time"
                vOpcNode(2).Mascara = "#"
                vOpcNode(2).Tipo = D_INTEGER
                vOpcNode(2).Tamanho = 1
                vOpcNode(2).Acesso = 1
                ' Same help text shape as entry 1 with time in place of GPS. The strings are
                ' separate literals, so editing the wording of one does not carry over to the
                ' other.
                vOpcNode(2).Comentario = "0-Não, 1-Sim (Se assinalado com 0 as Lotações e Times são independentes"
                vOpcNode(2).Comentario = vOpcNode(2).Comentario & " não tendo relação."
                vOpcNode(2).Comentario = vOpcNode(2).Comentario & " O assinalamento com 1 indica que há um vínculo"
                vOpcNode(2).Comentario = vOpcNode(2).Comentario & " automatico entre lotação e time, sempre que é alterada"
                vOpcNode(2).Comentario = vOpcNode(2).Comentario & " um código de lotação no Cadastro de Pessoal é"
                vOpcNode(2).Comentario = vOpcNode(2).Comentario & " buscado automaticamente o código de time vinculado.)"

                ' Stored 1 links lotação and time automatically, per the help text. Stored 0 keeps
                ' them unrelated.
                vOpcNode(2).Opcoes(0) = "Não"
                vOpcNode(2).Opcoes(1) = "Sim"
                vOpcNode(2).Default = CHAR_0

                vOpcNode(3).NomeOpcao = "Vinculação Lotação x Mão de Obra"
                vOpcNode(3).Mascara = "#"
                vOpcNode(3).Tipo = D_INTEGER
                vOpcNode(3).Tamanho = 1
                vOpcNode(3).Acesso = 1
                ' This is the only Pessoal entry with three choices, stored as 0 to 2. Both 1 and
                ' 2 make a change of lotação update the labour field, per the help text.
                vOpcNode(3).Comentario = "0-Não, 1-Simples, 2-Múltiplo (Se assinalado com 0 as Lotações e tipos de Mão de Obra"
                ' Each middle fragment starts with a space so it joins cleanly to the previous
                ' one. Removing that leading space would glue two words together in the displayed
                ' help.
                vOpcNode(3).Comentario = vOpcNode(3).Comentario & " são independentes, não tendo relação."
                vOpcNode(3).Comentario = vOpcNode(3).Comentario & " O assinalamento com 1 indica que há um vínculo"
                vOpcNode(3).Comentario = vOpcNode(3).Comentario & " simples e único entre lotação e mão de obra (um para um),"
                vOpcNode(3).Comentario = vOpcNode(3).Comentario & " 2 indica que o assinalamento é múltiplo, mais de um "
                vOpcNode(3).Comentario = vOpcNode(3).Comentario & " tipo de mão de obra pode ser vinculado à lotação."
                vOpcNode(3).Comentario = vOpcNode(3).Comentario & " Alteração de lotação no Cadastro de Pessoal para os"
                ' The closing parenthesis here matches the one opened after the 0-1-2 value list
                ' in the first fragment.
                vOpcNode(3).Comentario = vOpcNode(3).Comentario & " códigos 1 e 2 reflete no campo mão de obra do cadastro.)"

                vOpcNode(3).Opcoes(0) = "Não"
                vOpcNode(3).Opcoes(1) = "Simples"
                ' Opcoes(2) is the third choice. The one-digit mask still covers index 2, since it
                ' allows any of 0 to 9.
                vOpcNode(3).Opcoes(2) = "Múltiplo"
                vOpcNode(3).Default = CHAR_0

                vOpcNode(4).NomeOpcao = "Vinculação Lotação x Centro de Custo Direta"
                vOpcNode(4).Mascara = "#"
                vOpcNode(4).Tipo = D_INTEGER
                vOpcNode(4).Tamanho = 1
                vOpcNode(4).Acesso = 1
                ' With 1 the link becomes one-to-one, so a lotação code can point to just one
                ' centro de custo code. With 0 the number of links is free.
                vOpcNode(4).Comentario = "0-Não, 1-Sim (Se assinalado com 0 o vínculo entre Lotações e Centros de Custo"
                vOpcNode(4).Comentario = vOpcNode(4).Comentario & " é livre, sem limite."
                vOpcNode(4).Comentario = vOpcNode(4).Comentario & " O assinalamento com 1 indica que o vínculo"
                vOpcNode(4).Comentario = vOpcNode(4).Comentario & " entre lotação e centro de custo é de um para um, ou seja,"
                vOpcNode(4).Comentario = vOpcNode(4).Comentario & " um código de lotação para um código de centro de custo.)"
                ' Não at index 0 and Sim at index 1, so a stored 1 enforces the one-to-one rule
                ' that the help text describes.
                vOpcNode(4).Opcoes(0) = "Não"
                vOpcNode(4).Opcoes(1) = "Sim"
                vOpcNode(4).Default = CHAR_0

                vOpcNode(5).NomeOpcao = "Cadastro de Municípios dos Correios (EBCT)"
                vOpcNode(5).Mascara = "#"
                vOpcNode(5).Tipo = D_INTEGER
                vOpcNode(5).Tamanho = 1
                vOpcNode(5).Acesso = 1
                ' The help text names 0 as the standard setting, and the Default line below uses
                ' CHAR_0, in step with it.
                vOpcNode(5).Comentario = "0-Não, 1-Sim (O assinalamento com 0 (padrão) indica que é utilizado"
                vOpcNode(5).Comentario = vOpcNode(5).Comentario & " o cadastro de municípios do Humanus cadastrado"
                vOpcNode(5).Comentario = vOpcNode(5).Comentario & " em Cadastros Gerais, já o assinalamento com 1 indica"
                ' With 1 the postal service municipality register replaces the internal
                ' municipality register kept in Cadastros Gerais, per the help text.
                vOpcNode(5).Comentario = vOpcNode(5).Comentario & " que é utilizado o cadastro de municípios dos Correios"
                vOpcNode(5).Comentario = vOpcNode(5).Comentario & " - EBCT em substituição ao cadastro de municípios do"
                vOpcNode(5).Comentario = vOpcNode(5).Comentario & " Humanus."
                vOpcNode(5).Opcoes(0) = "Não"
                vOpcNode(5).Opcoes(1) = "Sim"
                vOpcNode(5).Default = CHAR_0

                vOpcNode(6).NomeOpcao = "Cadastro de Chefias Estruturado"
                vOpcNode(6).Mascara = "#"
                vOpcNode(6).Tipo = D_INTEGER
                vOpcNode(6).Tamanho = 1
                vOpcNode(6).Acesso = 1
                ' Unlike its siblings, this entry defaults to CHAR_1, and the help text calls 1
                ' the standard setting.
                vOpcNode(6).Comentario = "0-Não, 1-Sim (O assinalamento com 1 (padrão) indica que é utilizado"
                vOpcNode(6).Comentario = vOpcNode(6).Comentario & " o cadastro de chefias estruturado que exibe as"
                vOpcNode(6).Comentario = vOpcNode(6).Comentario & " chefias identadas conforme os níveis de chefia,"
                vOpcNode(6).Comentario = vOpcNode(6).Comentario & " já o assinalamento com 0 indica"
                vOpcNode(6).Comentario = vOpcNode(6).Comentario & " que é utilizado o cadastro anterior, que exibe as"
                vOpcNode(6).Comentario = vOpcNode(6).Comentario & " chefias em uma lista sem demonstrar as indentações."
                vOpcNode(6).Comentario = vOpcNode(6).Comentario & " A exibição do cadastro com as chefias estruturadas"
                vOpcNode(6).Comentario = vOpcNode(6).Comentario & " por níveis está integralmente baseada na estrutura de"
                ' The structured display depends on the supervisor structure built in the Cadastro
                ' de Pessoal. An empty structure there leaves nothing to indent, per this help
                ' text.
                vOpcNode(6).Comentario = vOpcNode(6).Comentario & " supervisores construída no Cadastro de Pessoal."
                vOpcNode(6).Opcoes(0) = "Não"
                vOpcNode(6).Opcoes(1) = "Sim"
                ' Only Pessoal entry with CHAR_1 as the default. Changing it to CHAR_0 would make
                ' the older flat list the default display.
                vOpcNode(6).Default = CHAR_1

                'opcoes do módulo de Benefícios
            Case 2 ' Benefícios

                ' Benefícios fills entries 0 to 2, matching the upper bound given here.
                VB6ArrayMethods.Redim6(vOpcNode, 0, 2)

                vOpcNode(0).NomeOpcao = "Associação dos Benefícios aos Cargos é"
                vOpcNode(0).Mascara = "#"
                vOpcNode(0).Tipo = D_INTEGER
                vOpcNode(0).Tamanho = 1
                vOpcNode(0).Acesso = 1
                ' Short help text with no explanatory parenthesis. The Opcional and Obrigatoria
                ' labels are the only description the user sees.
                vOpcNode(0).Comentario = "0-Opcional, 1-Obrigatoria"
                vOpcNode(0).Opcoes(0) = "Opcional"
                ' Stored 1, Obrigatoria, makes associating benefits with positions mandatory.
                ' Stored 0 leaves it optional.
                vOpcNode(0).Opcoes(1) = "Obrigatoria"
                vOpcNode(0).Default = CHAR_0

                vOpcNode(1).NomeOpcao = "Permite editar número de pontos"
                vOpcNode(1).Mascara = "#"
                vOpcNode(1).Tipo = D_INTEGER
                vOpcNode(1).Tamanho = 1
                vOpcNode(1).Acesso = 1
                ' Plain 0-Não, 1-Sim choice with no further explanation in the help text.
                vOpcNode(1).Comentario = "0-Não, 1-Sim"
                vOpcNode(1).Opcoes(0) = "Não"
                vOpcNode(1).Opcoes(1) = "Sim"
                ' Default CHAR_0 matches the Não label at index 0, so editing benefit points is
                ' off unless changed.
                vOpcNode(1).Default = CHAR_0

                vOpcNode(2).NomeOpcao = "Gera Histórico de Benefícios"
                vOpcNode(2).Mascara = "#"
                vOpcNode(2).Tipo = D_INTEGER
                vOpcNode(2).Tamanho = 1
                vOpcNode(2).Acesso = 1
                ' Here 0 means Sim and 1 means Não, the reverse of the two entries above. Because
                ' the stored value is the Opcoes index, 0 selects generating the benefit history.
                vOpcNode(2).Comentario = "0-Sim, 1-Não"
                vOpcNode(2).Opcoes(0) = "Sim"
                vOpcNode(2).Opcoes(1) = "Não"
                ' Default CHAR_0 here selects the Sim label at index 0, so the benefit history is
                ' generated by default. This is the opposite of the other defaults in this module.
                vOpcNode(2).Default = CHAR_0

                'opcoes do módulo de Salário
            Case 3

                ' Salário fills entries 0 to 10, matching the upper bound given here.
                VB6ArrayMethods.Redim6(vOpcNode, 0, 10)

                ' Currency is entered with a comma decimal, as n,nn. Zero is listed as Opcoes(1)
                ' and is also the default.
                vOpcNode(0).NomeOpcao = "Valor máximo para valor-hora"
                ' Mascara is empty, so no digit pattern is imposed. The amount is typed freely in
                ' the n,nn form that the help text gives, up to the width set by Tamanho.
                vOpcNode(0).Mascara = ""
                vOpcNode(0).Tipo = D_CURRENCY
                ' Tamanho 6 counts the comma as well. For example 999,99 takes all six characters,
                ' so that is the largest two-decimal amount that fits.
                vOpcNode(0).Tamanho = 6
                vOpcNode(0).Acesso = 1
                vOpcNode(0).Comentario = "Limita a informação ao valor deste parâmetro (n,nn)"
                ' On a value entry Opcoes(0) holds the label "Valor informado" rather than a
                ' choice. Most free-value entries in this routine follow the same pattern.
                vOpcNode(0).Opcoes(0) = "Valor informado"
                vOpcNode(0).Opcoes(1) = "0"
                vOpcNode(0).Default = CHAR_0

                vOpcNode(1).NomeOpcao = "Distribuição considera pontos Min e Max"
                vOpcNode(1).Mascara = "#"
                vOpcNode(1).Tipo = D_INTEGER
                vOpcNode(1).Tamanho = 1
                vOpcNode(1).Acesso = 1
                ' Plain yes or no with no further help. With 1, the distribution takes the minimum
                ' and maximum points into account, as the label says.
                vOpcNode(1).Comentario = "0-Não, 1-Sim"
                vOpcNode(1).Opcoes(0) = "Não"
                vOpcNode(1).Opcoes(1) = "Sim"
                vOpcNode(1).Default = CHAR_0

                vOpcNode(2).NomeOpcao = "Histórico Salarial é obrigatório"
                vOpcNode(2).Mascara = "#"
                vOpcNode(2).Tipo = D_INTEGER
                vOpcNode(2).Tamanho = 1
                vOpcNode(2).Acesso = 1
                ' The help text lists only the values, with no standard setting stated.
                vOpcNode(2).Comentario = "0-Não, 1-Sim"
                vOpcNode(2).Opcoes(0) = "Não"
                vOpcNode(2).Opcoes(1) = "Sim"
                ' Default is CHAR_1 although the help text names no standard. Salary history is
                ' therefore mandatory out of the box.
                vOpcNode(2).Default = CHAR_1

                vOpcNode(3).NomeOpcao = "Vinculação múltipla Grupos de Atividade/Cargo"
                vOpcNode(3).Mascara = "#"
                vOpcNode(3).Tipo = D_INTEGER
                vOpcNode(3).Tamanho = 1
                vOpcNode(3).Acesso = 1
                ' This first fragment opens a parenthesis that the last fragment, the one ending
                ' "tabela salarial.)", closes. Every piece in between starts with a space.
                vOpcNode(3).Comentario = "0-Não, 1-Sim (O padrão é 0-Não, ou seja, cada cargo se vincula somente a um"
                vOpcNode(3).Comentario = vOpcNode(3).Comentario & " grupo de atividade, se assinalado com 1-Sim é"
                vOpcNode(3).Comentario = vOpcNode(3).Comentario & " possível vincular um cargo a mais de um grupo de"
                vOpcNode(3).Comentario = vOpcNode(3).Comentario & " atividade, assim um cargo é"
                ' With 1 a cargo can belong to several activity groups, and so to more than one
                ' active salary table at the same time.
                vOpcNode(3).Comentario = vOpcNode(3).Comentario & " associado a mais de uma tabela salarial ativa."
                vOpcNode(3).Comentario = vOpcNode(3).Comentario & " A opção de múltiplos vínculos não deve ser"
                vOpcNode(3).Comentario = vOpcNode(3).Comentario & " utilizada para as tabelas salariais de referência"
                vOpcNode(3).Comentario = vOpcNode(3).Comentario & " quando o salário é definido individualmente, ou seja, sem"
                ' Closes the parenthesis opened in the first fragment of this help text.
                vOpcNode(3).Comentario = vOpcNode(3).Comentario & " o uso de tabela salarial.)"
                vOpcNode(3).Opcoes(0) = "Não"
                vOpcNode(3).Opcoes(1) = "Sim"
                vOpcNode(3).Default = CHAR_0

                vOpcNode(4).NomeOpcao = "Valida salário pela tabela salarial de referência"
                vOpcNode(4).Mascara = "#"
                vOpcNode(4).Tipo = D_INTEGER
                vOpcNode(4).Tamanho = 1
                vOpcNode(4).Acesso = 1
                ' With 1 a new salary is checked against the extremes of the class linked to the
                ' reference table. With 0 no comparison is made.
                vOpcNode(4).Comentario = "0-Não, 1-Sim (O padrão é 0-Não, ou seja, não confronta salário novo com"
                vOpcNode(4).Comentario = vOpcNode(4).Comentario & " a tabela salarial de referência, já o assinalamento"
                vOpcNode(4).Comentario = vOpcNode(4).Comentario & " com 1-Sim, verifica se o salário informado está entre"
                ' Final fragment, ending the parenthesis opened in the first one.
                vOpcNode(4).Comentario = vOpcNode(4).Comentario & " os extremos da classe vinculado à tabela.)"
                vOpcNode(4).Opcoes(0) = "Não"
                vOpcNode(4).Opcoes(1) = "Sim"
                vOpcNode(4).Default = CHAR_0

                vOpcNode(5).NomeOpcao = "Utiliza rotina de aprovação das alterações salariais"
                vOpcNode(5).Mascara = "#"
                vOpcNode(5).Tipo = D_INTEGER
                vOpcNode(5).Tamanho = 1
                vOpcNode(5).Acesso = 1
                ' With 1 salary changes take effect only after a formal approval step. With 0 a
                ' user with permission is enough, per the help text.
                vOpcNode(5).Comentario = "0-Não, 1-Sim (O padrão é 0-Não, ou seja, não há uma aprovação formal"
                vOpcNode(5).Comentario = vOpcNode(5).Comentario & " das alterações salariais, basta que o usuário esteja habilitado,"
                vOpcNode(5).Comentario = vOpcNode(5).Comentario & " já o assinalamento com 1-Sim, indica que a rotina de aprovação"
                vOpcNode(5).Comentario = vOpcNode(5).Comentario & " das alterações salariais está ativa, é necessário uma aprovação formal"
                ' Closes the parenthesis opened after the value list in the first fragment.
                vOpcNode(5).Comentario = vOpcNode(5).Comentario & " para que as alterações se efetivem.)"
                vOpcNode(5).Opcoes(0) = "Não"
                vOpcNode(5).Opcoes(1) = "Sim"
                vOpcNode(5).Default = CHAR_0

                vOpcNode(6).NomeOpcao = "Cálculo do RTG com casas decimais"
                vOpcNode(6).Mascara = "#"
                vOpcNode(6).Tipo = D_INTEGER
                vOpcNode(6).Tamanho = 1
                vOpcNode(6).Acesso = 1
                ' With 0 the RTG is computed and shown as a whole percentage. With 1 the result
                ' keeps its decimal places.
                vOpcNode(6).Comentario = "0-Não, 1-Sim (O padrão é 0-Não, ou seja, o cálculo e demonstração do RTG"
                vOpcNode(6).Comentario = vOpcNode(6).Comentario & " resulta em um percentual inteiro, "
                ' Last fragment of this help text, closing its parenthesis.
                vOpcNode(6).Comentario = vOpcNode(6).Comentario & " já o assinalamento com 1-Sim, retorna um percentual com casas decimais.)"
                vOpcNode(6).Opcoes(0) = "Não"
                vOpcNode(6).Opcoes(1) = "Sim"
                vOpcNode(6).Default = CHAR_0

                vOpcNode(7).NomeOpcao = "Relatórios com RTG sem adicionais"
                vOpcNode(7).Mascara = "#"
                vOpcNode(7).Tipo = D_INTEGER
                vOpcNode(7).Tamanho = 1
                vOpcNode(7).Acesso = 1
                ' With 1 the RTG in the Colaboradores por Faixa de Referência reports is computed
                ' on the basic salary alone. With 0 identified additional pay is included as well.
                vOpcNode(7).Comentario = "0-Não, 1-Sim (O padrão é 0-Não, ou seja, o cálculo e demonstração do RTG"
                vOpcNode(7).Comentario = vOpcNode(7).Comentario & " nos relatórios de Colaboradores por Faixa de"
                vOpcNode(7).Comentario = vOpcNode(7).Comentario & " Referência - RTG inclui além do salário básico,"
                vOpcNode(7).Comentario = vOpcNode(7).Comentario & " também os adicionais identificados, já o assinalamento"
                ' The closing parenthesis for the text opened in the first fragment is in this
                ' piece.
                vOpcNode(7).Comentario = vOpcNode(7).Comentario & " com 1-Sim, calcula o RTG somente sobre o salário básico.)"
                vOpcNode(7).Opcoes(0) = "Não"
                vOpcNode(7).Opcoes(1) = "Sim"
                vOpcNode(7).Default = CHAR_0

                vOpcNode(8).NomeOpcao = "Definição do nível inicial das tabelas salariais"
                vOpcNode(8).Mascara = "#"
                vOpcNode(8).Tipo = D_INTEGER
                vOpcNode(8).Tamanho = 1
                vOpcNode(8).Acesso = 1
                ' Worked from the help text: with 0 every salary table starts at level 1. With 1
                ' the start level is asked for, for example 5, and the remaining levels of that
                ' table are created from it.
                vOpcNode(8).Comentario = "0-Não, 1-Sim (O padrão é 0-Não, ou seja, será iniciado a partir de 1 para todas "
                ' This fragment has no leading space. The words stay apart only because the
                ' previous fragment ends with a space after "todas".
                vOpcNode(8).Comentario = vOpcNode(8).Comentario & "as tabelas de salários, caso seja preenchido com 1 o nível inicial será "
                ' Same rule as the previous fragment: no leading space is needed because the prior
                ' piece ends with one.
                vOpcNode(8).Comentario = vOpcNode(8).Comentario & "solicitado e os demais níveis desta tabela serão criados apartir dele.)"
                vOpcNode(8).Opcoes(0) = "Não"
                vOpcNode(8).Opcoes(1) = "Sim"
                vOpcNode(8).Default = CHAR_0

                vOpcNode(9).NomeOpcao = "Habilita data concessão original no Histórico Salarial"
                vOpcNode(9).Mascara = "#"
                vOpcNode(9).Tipo = D_INTEGER
                vOpcNode(9).Tamanho = 1
                vOpcNode(9).Acesso = 1
                ' With 1 a second date, the original or actual grant date of the adjustment, is
                ' enabled beside the official one. That second date shows on the Ficha de
                ' Anotação/Atualização CTPS report.
                vOpcNode(9).Comentario = "0-Não, 1-Sim (O padrão é 0-Não, ou seja, o histórico salarial é registrado somente"
                vOpcNode(9).Comentario = vOpcNode(9).Comentario & " com base em uma data, que é a data de concessão oficial/legal,"
                vOpcNode(9).Comentario = vOpcNode(9).Comentario & " do reajuste, é o tratamento padrão adotado pelas empresas,"
                vOpcNode(9).Comentario = vOpcNode(9).Comentario & " já o assinalamento com 1-Sim habilita uma segunda data no"
                vOpcNode(9).Comentario = vOpcNode(9).Comentario & " histórico onde é informado a data de concessão original ou de fato"
                vOpcNode(9).Comentario = vOpcNode(9).Comentario & " do reajuste. Esta opção é utilizada por algumas empresas em função"
                vOpcNode(9).Comentario = vOpcNode(9).Comentario & " de particularidades e se reflete no relatório"
                ' Final fragment, closing the parenthesis opened at the start of the help text.
                vOpcNode(9).Comentario = vOpcNode(9).Comentario & " Ficha de Anotação/Atualização CTPS.)"
                vOpcNode(9).Opcoes(0) = "Não"
                vOpcNode(9).Opcoes(1) = "Sim"
                vOpcNode(9).Default = CHAR_0

                vOpcNode(10).NomeOpcao = "Utilização do Step na tabela Salarial"
                vOpcNode(10).Mascara = "#"
                vOpcNode(10).Tipo = D_INTEGER
                vOpcNode(10).Tamanho = 1
                vOpcNode(10).Acesso = 1
                ' The help text states that once 1-Variável has been set it can no longer be
                ' changed back to 0-Fixo.
                vOpcNode(10).Comentario = "0-Fixo, 1-Variável (O padrão é 0-Fixo, ou seja, a seleção do salário é feita selecionando os níveis específicos existentes na tabela,"
                ' This fragment carries its own spaces at both ends. The help text built here is
                ' still readable, as display ignores nothing but shows the spaces as typed.
                vOpcNode(10).Comentario = vOpcNode(10).Comentario & "  atrelando o salário do nível ao colaborador na manutenção salarial. "

                vOpcNode(10).Comentario = vOpcNode(10).Comentario & " O step variável permite que seja informado o salário dentro dos níveis salariais existentes na manutenção salarial."
                vOpcNode(10).Comentario = vOpcNode(10).Comentario & " Uma vez atribuído o step variável não será mais possível alterar para fixo, para manter a consistência da estrutura salarial."
                ' Fixo and Variável replace the usual Não/Sim labels but keep indexes 0 and 1.
                ' Stored 1 selects the variable step.
                vOpcNode(10).Opcoes(0) = "Fixo"
                vOpcNode(10).Opcoes(1) = "Variável"
                ' Default CHAR_0 is the Fixo choice, which the help text calls the standard.
                vOpcNode(10).Default = CHAR_0

            Case 4 'Pessoal Complementar

                ' Pessoal Complementar fills entries 0 to 14, matching the upper bound given here.
                ' Adding an option means raising this bound too.
                VB6ArrayMethods.Redim6(vOpcNode, 0, 14)

                vOpcNode(0).NomeOpcao = "Utiliza rotina de aprovação das admissões"
                vOpcNode(0).Mascara = "#"
                vOpcNode(0).Tipo = D_INTEGER
                vOpcNode(0).Tamanho = 1
                vOpcNode(0).Acesso = 1
                ' With 1 admissions made through the Registro de Pessoal need formal approval
                ' before they take effect. With 0 a user with permission is enough.
                vOpcNode(0).Comentario = "0-Não, 1-Sim (O padrão é 0-Não, ou seja, não há uma aprovação formal"
                vOpcNode(0).Comentario = vOpcNode(0).Comentario & " das admissões efetuadas através do Registro de Pessoal,"
                vOpcNode(0).Comentario = vOpcNode(0).Comentario & " basta que o usuário esteja habilitado,"
                vOpcNode(0).Comentario = vOpcNode(0).Comentario & " já o assinalamento com 1-Sim, indica que a rotina de aprovação"
                vOpcNode(0).Comentario = vOpcNode(0).Comentario & " das admissões está ativa, é necessário uma aprovação formal"
                ' Ends the parenthesis opened in the first fragment of this help text.
                vOpcNode(0).Comentario = vOpcNode(0).Comentario & " para que as admissões se efetivem.)"
                vOpcNode(0).Opcoes(0) = "Não"
                vOpcNode(0).Opcoes(1) = "Sim"
                vOpcNode(0).Default = CHAR_0

                vOpcNode(1).NomeOpcao = "Utiliza Lote de Informações nas admissões"
                vOpcNode(1).Mascara = "#"
                vOpcNode(1).Tipo = D_INTEGER
                vOpcNode(1).Tamanho = 1
                vOpcNode(1).Acesso = 1
                ' With 1 a previously registered information batch can fill most of the admission
                ' data at once. With 0 each item is entered one by one.
                vOpcNode(1).Comentario = "0-Não, 1-Sim (O padrão é 0-Não, ou seja, todas as informações referentes às"
                vOpcNode(1).Comentario = vOpcNode(1).Comentario & " admissões são prestadas uma a uma durante o processo"
                vOpcNode(1).Comentario = vOpcNode(1).Comentario & " de admissão,"
                vOpcNode(1).Comentario = vOpcNode(1).Comentario & " já o assinalamento com 1-Sim, indica que está disponível para uso"
                vOpcNode(1).Comentario = vOpcNode(1).Comentario & " o lote de informações que permite que a grande maioria dos dados funcionais"
                vOpcNode(1).Comentario = vOpcNode(1).Comentario & " sejam prestadas automaticamente através da seleção de um lote de informações"
                ' The closing fragment also states that using the batch stays optional even when
                ' it is enabled.
                vOpcNode(1).Comentario = vOpcNode(1).Comentario & " previamente cadastrado. Não é obrigatório o uso do lote.)"
                vOpcNode(1).Opcoes(0) = "Não"
                vOpcNode(1).Opcoes(1) = "Sim"
                vOpcNode(1).Default = CHAR_0

                vOpcNode(2).NomeOpcao = "Grupo de Rubricas Contribuição Sindical"
                ' No Opcoes are set on this entry, unlike the value entries that put "Valor
                ' informado" in Opcoes(0).
                vOpcNode(2).Mascara = ""
                vOpcNode(2).Tipo = D_CURRENCY
                ' Tamanho 4 allows a rubric group number of up to four characters, for example
                ' 9999.
                vOpcNode(2).Tamanho = 4
                vOpcNode(2).Acesso = 1
                vOpcNode(2).Comentario = "Informe o grupo de rubricas que define a contribuição sindical"
                vOpcNode(2).Comentario = vOpcNode(2).Comentario & " para a Ficha de Anotação/Atualização da CTPS"
                ' Default CHAR_0 is the only other field set after the help text. The entry is a
                ' typed group number rather than a choice.
                vOpcNode(2).Default = CHAR_0

                vOpcNode(3).NomeOpcao = "Grupo de Rubricas Ficha Salário Maternidade"
                vOpcNode(3).Mascara = ""
                vOpcNode(3).Tipo = D_CURRENCY
                vOpcNode(3).Tamanho = 4
                vOpcNode(3).Acesso = 1
                vOpcNode(3).Comentario = "Informe o grupo de rubricas que define a Ficha de Salário Maternidade,"
                vOpcNode(3).Comentario = vOpcNode(3).Comentario & " Onde o subgrupo 1 define o 'Valor do Salário'"
                ' Subgroup 1 carries the salary value and subgroup 2 the INSS discount, per the
                ' help text. Only the group number itself is stored in this entry.
                vOpcNode(3).Comentario = vOpcNode(3).Comentario & " e o subgrupo 2 define o 'Desconto de INSS'."
                vOpcNode(3).Default = CHAR_0

                vOpcNode(4).NomeOpcao = "Aviso diário de Vencimento de Contratos"
                vOpcNode(4).Mascara = "#"
                vOpcNode(4).Tipo = D_INTEGER
                vOpcNode(4).Tamanho = 1
                vOpcNode(4).Acesso = 1
                ' With 1 the supervisor is e-mailed every day instead of receiving a single notice
                ' of the contract's expiry.
                vOpcNode(4).Comentario = "0-Não, 1-Sim, (O padrão é 0-Não, ou seja, o aviso de vencimento de"
                vOpcNode(4).Comentario = vOpcNode(4).Comentario & " contrato é enviado ao supervisor imediato uma única vez,"
                vOpcNode(4).Comentario = vOpcNode(4).Comentario & " já o assinalamento com 1-Sim faz com que o supervisor"
                vOpcNode(4).Comentario = vOpcNode(4).Comentario & " receba um e-mail de aviso diariamente.)"

                vOpcNode(4).Opcoes(0) = "Não"
                vOpcNode(4).Opcoes(1) = "Sim"
                vOpcNode(4).Default = CHAR_0

                vOpcNode(5).NomeOpcao = "Antecedência para mensagem de vcto. contrato"
                vOpcNode(5).Mascara = ""
                vOpcNode(5).Tipo = D_INTEGER
                ' Tamanho 2 caps the lead time at 99 days. The 10-day fallback fits well within
                ' that.
                vOpcNode(5).Tamanho = 2
                vOpcNode(5).Acesso = 1
                ' Opcoes(1) repeats the 10-day fallback that the help text says applies when
                ' nothing is entered.
                vOpcNode(5).Comentario = "Informe o número de dias de antecedência com o qual deve ser verificado e emitido"
                vOpcNode(5).Comentario = vOpcNode(5).Comentario & " aviso de vencimento dos contratos de trabalho."
                vOpcNode(5).Comentario = vOpcNode(5).Comentario & " Caso não haja informação é assumido 10 dias como"
                vOpcNode(5).Comentario = vOpcNode(5).Comentario & " o prazo de verificação e aviso."
                vOpcNode(5).Opcoes(0) = "Valor informado"
                vOpcNode(5).Opcoes(1) = "10"
                ' Default CHAR_10 pairs with Opcoes(1) "10". The other day-count entries of this
                ' module, 11, 13 and 14, use CHAR_0 instead.
                vOpcNode(5).Default = CHAR_10

                vOpcNode(6).NomeOpcao = "Movimentação de Pessoal  x  Quadro de Vagas"
                vOpcNode(6).Mascara = "#"
                vOpcNode(6).Tipo = D_INTEGER
                vOpcNode(6).Tamanho = 1
                vOpcNode(6).Acesso = 1
                ' With 1 admissions, transfers and promotions need an available vacancy in the
                ' Quadro de Vagas. With 0 they proceed without one.
                vOpcNode(6).Comentario = "0-Não, 1-Sim (O padrão é 0-Não, ou seja, a movimentação de pessoal"
                vOpcNode(6).Comentario = vOpcNode(6).Comentario & " (admissões, tranferências e promoções) não está"
                vOpcNode(6).Comentario = vOpcNode(6).Comentario & " vinculada ao Quadro de Vagas, já o assinalamento"
                vOpcNode(6).Comentario = vOpcNode(6).Comentario & " com 1-Sim exige que a movimentação esteja vinculada"
                vOpcNode(6).Comentario = vOpcNode(6).Comentario & " à existência de vaga disponível.)"
                vOpcNode(6).Opcoes(0) = "Não"
                vOpcNode(6).Opcoes(1) = "Sim"
                vOpcNode(6).Default = CHAR_0

                vOpcNode(7).NomeOpcao = "Utilizaçao Obrigatória de Requisição de Pessoal"
                vOpcNode(7).Mascara = "#"
                vOpcNode(7).Tipo = D_INTEGER
                vOpcNode(7).Tamanho = 1
                vOpcNode(7).Acesso = 1
                ' With 1 a candidate can be admitted through Recrutamento e Seleção only when
                ' linked to a selection process that has a personnel requisition.
                vOpcNode(7).Comentario = "0-Não, 1-Sim (O padrão é 0-Não, ou seja, a admissão via Recrutamento e"
                vOpcNode(7).Comentario = vOpcNode(7).Comentario & " Seleção não exige que o processo esteja vinculado"
                vOpcNode(7).Comentario = vOpcNode(7).Comentario & " a uma Requisição de Pessoal, já o assinalamento"
                vOpcNode(7).Comentario = vOpcNode(7).Comentario & " com 1-Sim exige que o candidato a ser admitido esteja"
                vOpcNode(7).Comentario = vOpcNode(7).Comentario & " vinculado a um Processo Seletivo com Requisição"
                ' Last fragment, ending the parenthesis opened in the first one.
                vOpcNode(7).Comentario = vOpcNode(7).Comentario & " de Pessoal.)"
                vOpcNode(7).Opcoes(0) = "Não"
                vOpcNode(7).Opcoes(1) = "Sim"
                vOpcNode(7).Default = CHAR_0

                vOpcNode(8).NomeOpcao = "Grupo de Rubricas Cálculo Absenteísmo"
                vOpcNode(8).Mascara = ""
                vOpcNode(8).Tipo = D_CURRENCY
                vOpcNode(8).Tamanho = 4
                vOpcNode(8).Acesso = 1
                ' The group holds the subgroups whose compositions feed the absenteeism
                ' calculation. Only the group number is stored here.
                vOpcNode(8).Comentario = "Informe o grupo de rubricas ao qual estão vinculados os subgrupos"
                vOpcNode(8).Comentario = vOpcNode(8).Comentario & " que contém as composições para o cálculo"
                vOpcNode(8).Comentario = vOpcNode(8).Comentario & " do absenteísmo."
                ' Like entries 2 and 3, no Opcoes are set, so this value entry has no "Valor
                ' informado" label.
                vOpcNode(8).Default = CHAR_0

                vOpcNode(9).NomeOpcao = "Visualização e Vinculação de Documentos"
                vOpcNode(9).Mascara = "#"
                vOpcNode(9).Tipo = D_INTEGER
                vOpcNode(9).Tamanho = 1
                vOpcNode(9).Acesso = 1
                ' Padrão at index 0 and Estendida at index 1. Stored 1 turns on the extended
                ' linking routine.
                vOpcNode(9).Comentario = "0-Padrão, 1-Estendida (A opção 0-Padrão é a forma usual de"
                vOpcNode(9).Comentario = vOpcNode(9).Comentario & " exibição dos documentos do colaborador, onde a rotina"
                vOpcNode(9).Comentario = vOpcNode(9).Comentario & " permite visualizar os documentos vinculados, "
                vOpcNode(9).Comentario = vOpcNode(9).Comentario & " já o assinalamento com 1-Estendida, ativa rotina estendida de"
                ' With 1 documents can be linked straight from the viewing screen, and any number
                ' of documents of one type, such as medical certificates, can be kept.
                vOpcNode(9).Comentario = vOpcNode(9).Comentario & " vinculação que possue como grande diferencial, a possibilidade da"
                vOpcNode(9).Comentario = vOpcNode(9).Comentario & " vinculação de documentos através da própria tela de visualização, além"
                vOpcNode(9).Comentario = vOpcNode(9).Comentario & " de comportar um número infinito de documentos do mesmo tipo, como é"
                vOpcNode(9).Comentario = vOpcNode(9).Comentario & " o caso de atestados médicos por exemplo)."
                vOpcNode(9).Opcoes(0) = "Padrão"
                vOpcNode(9).Opcoes(1) = "Estendida"
                vOpcNode(9).Default = CHAR_0 '0 - padrão


                vOpcNode(10).NomeOpcao = "Bloqueia Edição da Data de Admissão"
                vOpcNode(10).Mascara = "#"
                vOpcNode(10).Tipo = D_INTEGER
                vOpcNode(10).Tamanho = 1
                vOpcNode(10).Acesso = 1
                ' With 1 the admission date of a collaborator can no longer be edited once the
                ' record is saved. With 0 it stays editable.
                vOpcNode(10).Comentario = "0-Não, 1-Sim (O padrão é 0-Não, ou seja, o bloqueio do campo Data de Admissão"
                vOpcNode(10).Comentario = vOpcNode(10).Comentario & " do colaborador após a efetivação do cadastro"
                vOpcNode(10).Comentario = vOpcNode(10).Comentario & " não será realizado até que alterado para 1-Sim.)"
                vOpcNode(10).Opcoes(0) = "Não"
                vOpcNode(10).Opcoes(1) = "Sim"
                vOpcNode(10).Default = CHAR_0 '0 - Não

                vOpcNode(11).NomeOpcao = "Antecedência para mensagem de ret. Afastamento"
                vOpcNode(11).Mascara = ""
                vOpcNode(11).Tipo = D_INTEGER
                ' Tamanho 2 allows a lead of up to 99 days for the return-from-leave notice.
                vOpcNode(11).Tamanho = 2
                vOpcNode(11).Acesso = 1
                vOpcNode(11).Comentario = "Informe o número de dias de antecedência com o qual deve ser verificado e emitido"
                vOpcNode(11).Comentario = vOpcNode(11).Comentario & " o aviso de retorno do afastamento."
                vOpcNode(11).Opcoes(0) = "Valor informado"
                ' Opcoes(1) is "0" here rather than a day count as in entry 5, and the help text
                ' names no fallback for an empty value.
                vOpcNode(11).Opcoes(1) = "0"
                vOpcNode(11).Default = CHAR_0

                vOpcNode(12).NomeOpcao = "Usuário destinatário dos alertas de ret. Afastamento"
                vOpcNode(12).Mascara = ""
                ' D_STRING with Tamanho 50 holds a user code as typed, rather than a number.
                vOpcNode(12).Tipo = D_STRING
                vOpcNode(12).Tamanho = 50
                vOpcNode(12).Acesso = 1
                ' The code must match a user in the cadastro de usuários. That user receives the
                ' e-mail alerts for returns from leave.
                vOpcNode(12).Comentario = "Informe o código do usuário operador (informado no cadastro de usuários),"
                vOpcNode(12).Comentario = vOpcNode(12).Comentario & " destinatário dos alertas via e-mail do Retorno de Afastamentos"
                vOpcNode(12).Opcoes(0) = "Valor informado"
                vOpcNode(12).Opcoes(1) = ""
                vOpcNode(12).Default = ""

                vOpcNode(13).NomeOpcao = "Dias para aviso de término do Processo Seletivo"
                vOpcNode(13).Mascara = ""
                vOpcNode(13).Tipo = D_INTEGER
                ' Two characters, so at most 99 days before the end of a selection process.
                vOpcNode(13).Tamanho = 2
                vOpcNode(13).Acesso = 1
                vOpcNode(13).Comentario = "Informe o número de dias de antecedência com o qual deve ser verificado e emitido,"
                ' Only the lead time is stored. The help text ties it to the Recrutamento e
                ' Seleção notice.
                vOpcNode(13).Comentario = vOpcNode(13).Comentario & " o aviso de término do processo seletivo no Recrutamento e Seleção."
                vOpcNode(13).Opcoes(0) = "Valor informado"
                vOpcNode(13).Opcoes(1) = "0"
                vOpcNode(13).Default = CHAR_0

                vOpcNode(14).NomeOpcao = "Portal: Dias para aviso de vencimento de contratos"
                vOpcNode(14).Mascara = ""
                vOpcNode(14).Tipo = D_INTEGER
                ' Two characters, so at most 99 days of lead for the portal's contract-expiry
                ' notice.
                vOpcNode(14).Tamanho = 2
                vOpcNode(14).Acesso = 1
                vOpcNode(14).Comentario = "Informe o número de dias de antecedência com o qual deve ser verificado"
                ' The "Portal:" label prefix and this help text set it apart from entry 5, which
                ' has its own 10-day fallback.
                vOpcNode(14).Comentario = vOpcNode(14).Comentario & " o aviso de término do contrato."
                vOpcNode(14).Opcoes(0) = "Valor informado"
                vOpcNode(14).Opcoes(1) = "0"
                vOpcNode(14).Default = CHAR_0

            Case 6 'Folha

                ' Folha fills entries 0 to 45, matching the upper bound given here.
                VB6ArrayMethods.Redim6(vOpcNode, 0, 45)

                vOpcNode(0).NomeOpcao = "Ignora movimento original em folha complementar"
                vOpcNode(0).Mascara = "#"
                vOpcNode(0).Tipo = D_INTEGER
                vOpcNode(0).Tamanho = 1
                vOpcNode(0).Acesso = 1
                ' With 1, for rubrics that also have entries in the complementary sheet, the
                ' original sheet's entries are set aside. Rubrics with no complementary entry keep
                ' their original ones.
                vOpcNode(0).Comentario = "0-Não, 1-Sim (Se assinalado com 1 o movimento da folha original é desprezado"
                vOpcNode(0).Comentario = vOpcNode(0).Comentario & " para aquelas rubricas que possuem movimento"
                vOpcNode(0).Comentario = vOpcNode(0).Comentario & " na folha complementar.)"
                vOpcNode(0).Opcoes(0) = "Não"
                vOpcNode(0).Opcoes(1) = "Sim"
                vOpcNode(0).Default = CHAR_0

                vOpcNode(1).NomeOpcao = "Lançamentos futuros sem parâmetro de cálculo"
                vOpcNode(1).Mascara = "#"
                vOpcNode(1).Tipo = D_INTEGER
                vOpcNode(1).Tamanho = 1
                vOpcNode(1).Acesso = 1
                ' Worked from the help text: with 1, a future entry spanning three months produces
                ' three entries, one per month. Each runs from the first to the last day of its
                ' month.
                vOpcNode(1).Comentario = "0-Não, 1-Sim (Se assinalado com 0 os lançamentos futuros somente são"
                ' With 0 future entries are generated only for sheets that already exist. Months
                ' without a created sheet get nothing.
                vOpcNode(1).Comentario = vOpcNode(1).Comentario & " gerados se as folhas já tiverem sido criadas."
                vOpcNode(1).Comentario = vOpcNode(1).Comentario & " O assinalamento com 1 desobriga a prévia existência"
                vOpcNode(1).Comentario = vOpcNode(1).Comentario & " das folhas, neste caso os lançamentos futuros são"
                vOpcNode(1).Comentario = vOpcNode(1).Comentario & " gerados um para cada competência e com início e fim de"
                vOpcNode(1).Comentario = vOpcNode(1).Comentario & " vigência iguais ao primeiro e ao último dia de cada"
                vOpcNode(1).Comentario = vOpcNode(1).Comentario & " competência.)"
                vOpcNode(1).Opcoes(0) = "Não"
                vOpcNode(1).Opcoes(1) = "Sim"
                vOpcNode(1).Default = CHAR_0

                vOpcNode(2).NomeOpcao = "Deduz períodos de férias perdidos por afastamento"
                vOpcNode(2).Mascara = "#"
                vOpcNode(2).Tipo = D_INTEGER
                vOpcNode(2).Tamanho = 1
                vOpcNode(2).Acesso = 1
                ' With 0 the calculation rule itself must handle vacation periods lost to leaves
                ' longer than 180 days. With 1 they are deducted from RI0031 and RI0041
                ' automatically.
                vOpcNode(2).Comentario = "0-Não, 1-Sim (Se assinalado com 0 os períodos aquisitivos de férias"
                vOpcNode(2).Comentario = vOpcNode(2).Comentario & " perdidos em função de afastamentos superiores a"
                vOpcNode(2).Comentario = vOpcNode(2).Comentario & " 180 dias não são deduzidos automaticamentos dos"
                vOpcNode(2).Comentario = vOpcNode(2).Comentario & " registradores RI0031 e RI0041, ficando a cargo da"
                vOpcNode(2).Comentario = vOpcNode(2).Comentario & " regra tratar esta situação, caso seja assinalado com"
                vOpcNode(2).Comentario = vOpcNode(2).Comentario & " 1, a dedução é automática e refletida no registradores"
                vOpcNode(2).Comentario = vOpcNode(2).Comentario & " acima.)"
                vOpcNode(2).Opcoes(0) = "Não"
                vOpcNode(2).Opcoes(1) = "Sim"
                vOpcNode(2).Default = CHAR_0

                vOpcNode(3).NomeOpcao = "Processa GFIP com todas as folhas encerradas"
                vOpcNode(3).Mascara = "#"
                vOpcNode(3).Tipo = D_INTEGER
                vOpcNode(3).Tamanho = 1
                vOpcNode(3).Acesso = 1
                ' With 1 the GFIP is produced only once every sheet of the month is closed. With 0
                ' open sheets do not stop it.
                vOpcNode(3).Comentario = "0-Não, 1-Sim (Se assinalado com 0 a GFIP é gerada mesmo que haja folhas"
                vOpcNode(3).Comentario = vOpcNode(3).Comentario & " não encerradas na competência, caso seja assinalado"
                vOpcNode(3).Comentario = vOpcNode(3).Comentario & " com 1, a geração somente ocorrerá se todas as folhas"
                vOpcNode(3).Comentario = vOpcNode(3).Comentario & " da competência estiverem encerradas.)"
                vOpcNode(3).Opcoes(0) = "Não"
                vOpcNode(3).Opcoes(1) = "Sim"
                vOpcNode(3).Default = CHAR_0

                vOpcNode(4).NomeOpcao = "Número de caracteres da rubrica na importação"
                vOpcNode(4).Mascara = "#"
                vOpcNode(4).Tipo = D_INTEGER
                vOpcNode(4).Tamanho = 1
                vOpcNode(4).Acesso = 1
                ' With 0, rubric codes in import records are read as 3 characters, and with 1 as
                ' 4. A four-character code such as 0123 therefore needs 1.
                vOpcNode(4).Comentario = "0-Três, 1-Quatro (Se assinalado com 0 o número da caracteres do código da rubrica"
                vOpcNode(4).Comentario = vOpcNode(4).Comentario & " no registro de importação é considerado como tendo 3 caracteres,"
                vOpcNode(4).Comentario = vOpcNode(4).Comentario & " assinalado com 1, o tamanho do código da rubrica será considerado"
                vOpcNode(4).Comentario = vOpcNode(4).Comentario & " como tendo 4 caracteres.)"
                ' The labels name the code length, Três at index 0 and Quatro at index 1, so the
                ' stored value is 0 or 1, not 3 or 4.
                vOpcNode(4).Opcoes(0) = "Três"
                vOpcNode(4).Opcoes(1) = "Quatro"
                vOpcNode(4).Default = CHAR_0

                vOpcNode(5).NomeOpcao = "Permite rescisão com folha apropriadora calculada"
                vOpcNode(5).Mascara = "#"
                vOpcNode(5).Tipo = D_INTEGER
                vOpcNode(5).Tamanho = 1
                vOpcNode(5).Acesso = 1
                ' With 1 a rescission can still be calculated after the month's appropriating
                ' sheet, for example when the person leaves after payroll was paid.
                vOpcNode(5).Comentario = "0-Não, 1-Sim (Se assinalado com 0 não é permitido calcular rescisões"
                vOpcNode(5).Comentario = vOpcNode(5).Comentario & " tendo sido já calculado a folha apropriadora na competência,"
                vOpcNode(5).Comentario = vOpcNode(5).Comentario & " caso seja assinalado com 1 é possível o cálculo da"
                vOpcNode(5).Comentario = vOpcNode(5).Comentario & " rescisão mesmo que já tenha sido calculada a folha"
                vOpcNode(5).Comentario = vOpcNode(5).Comentario & " apropriadora na competência. Seria o caso da rescisão"
                vOpcNode(5).Comentario = vOpcNode(5).Comentario & " ocorrer após o pagamento da folha)."
                vOpcNode(5).Opcoes(0) = "Não"
                vOpcNode(5).Opcoes(1) = "Sim"
                vOpcNode(5).Default = CHAR_0

                vOpcNode(6).NomeOpcao = "Permite excluir prog. férias sem cancelar o cálculo"
                vOpcNode(6).Mascara = "#"
                vOpcNode(6).Tipo = D_INTEGER
                vOpcNode(6).Tamanho = 1
                vOpcNode(6).Acesso = 1
                ' With 1 a vacation schedule can be deleted without cancelling its calculation
                ' first, for instance when two vacations fall in the same month.
                vOpcNode(6).Comentario = "0-Não, 1-Sim (Se assinalado com 0 não é permitido excluir uma programação"
                vOpcNode(6).Comentario = vOpcNode(6).Comentario & " de férias sem que antes seja cancelado o cálculo,"
                vOpcNode(6).Comentario = vOpcNode(6).Comentario & " caso seja assinalado com 1 a exclusão é possível"
                vOpcNode(6).Comentario = vOpcNode(6).Comentario & " sem o cancelamento do cálculo. Seria o caso em que"
                vOpcNode(6).Comentario = vOpcNode(6).Comentario & " ocorrem duas férias na mesma competência)."
                vOpcNode(6).Opcoes(0) = "Não"
                vOpcNode(6).Opcoes(1) = "Sim"
                vOpcNode(6).Default = CHAR_0

                vOpcNode(7).NomeOpcao = "Histórico de retenções GPS por competência"
                vOpcNode(7).Mascara = "#"
                vOpcNode(7).Tipo = D_INTEGER
                vOpcNode(7).Tamanho = 1
                vOpcNode(7).Acesso = 1
                ' With 1 the GPS retentions to offset are kept per month as a history. With 0 they
                ' are typed each month into the GPS fields with no month attached.
                vOpcNode(7).Comentario = "0-Não, 1-Sim (Se assinalado com 1-Sim é habilitada a opção de informação das"
                vOpcNode(7).Comentario = vOpcNode(7).Comentario & " Retenções GPS a Compensar por competência, ou seja,"
                vOpcNode(7).Comentario = vOpcNode(7).Comentario & " ficarão preservadas os valores informados de cada"
                vOpcNode(7).Comentario = vOpcNode(7).Comentario & " competência, formando um histórico. O assinalamento"
                vOpcNode(7).Comentario = vOpcNode(7).Comentario & " padrão é 0-Não, onde para todo mês os valores devem ser informados em"
                vOpcNode(7).Comentario = vOpcNode(7).Comentario & " campos próprios da GPS, sem possibilidade de informar"
                vOpcNode(7).Comentario = vOpcNode(7).Comentario & " a competência a qual os valores se referem)."
                vOpcNode(7).Opcoes(0) = "Não"
                vOpcNode(7).Opcoes(1) = "Sim"
                vOpcNode(7).Default = CHAR_0

                vOpcNode(8).NomeOpcao = "Método de cálculo de rateio utilizado"
                vOpcNode(8).Mascara = "#"
                vOpcNode(8).Tipo = D_INTEGER
                vOpcNode(8).Tamanho = 1
                vOpcNode(8).Acesso = 1
                ' Choices are 1 and 2, so Opcoes(0) stays unset and 0 is not a valid stored value
                ' for this entry.
                vOpcNode(8).Comentario = "1-Lotação, 2-GPS (Assinalado com 1-Lotação indica que está ativo o cálculo do rateio"
                vOpcNode(8).Comentario = vOpcNode(8).Comentario & " por lotação, 2-GPS indica que o método de rateio ativo"
                vOpcNode(8).Comentario = vOpcNode(8).Comentario & " é o cálculo do por código de GPS)."
                vOpcNode(8).Opcoes(1) = "Lotação"
                vOpcNode(8).Opcoes(2) = "GPS"
                ' Default CHAR_1 lines up with Lotação, the lowest valid choice of this entry.
                vOpcNode(8).Default = CHAR_1

                vOpcNode(9).NomeOpcao = "Avisa lançam. duplo (colab./compet./folha/rubrica)"
                vOpcNode(9).Mascara = "#"
                vOpcNode(9).Tipo = D_INTEGER
                vOpcNode(9).Tamanho = 1
                vOpcNode(9).Acesso = 1
                ' A duplicate here means a second entry with the same employee, month, sheet and
                ' rubric. A difference in any one of the four is not a duplicate.
                vOpcNode(9).Comentario = "0-Não, 1-Sim (Se assinalado com 1-Sim é avisado quando ocorrer um segundo"
                vOpcNode(9).Comentario = vOpcNode(9).Comentario & " lançamento para o mesmo colaborador, competência,"
                vOpcNode(9).Comentario = vOpcNode(9).Comentario & " folha e rubrica, neste caso o usuário poderá optar"
                vOpcNode(9).Comentario = vOpcNode(9).Comentario & " em aceitar ou não o lançamento, inclusive na"
                vOpcNode(9).Comentario = vOpcNode(9).Comentario & " importação de movimento. O assinalamento"
                vOpcNode(9).Comentario = vOpcNode(9).Comentario & " padrão é 0-Não, onde os lançamentos com as características"
                vOpcNode(9).Comentario = vOpcNode(9).Comentario & " acima são aceitos normalmente, sem aviso)."
                vOpcNode(9).Opcoes(0) = "Não"
                vOpcNode(9).Opcoes(1) = "Sim"
                vOpcNode(9).Default = CHAR_0

                vOpcNode(10).NomeOpcao = "Vínculo Específico Usuários x Folhas"
                vOpcNode(10).Mascara = "#"
                vOpcNode(10).Tipo = D_INTEGER
                vOpcNode(10).Tamanho = 1
                vOpcNode(10).Acesso = 1
                ' With 1 a user with access to payroll sees only the sheet types linked to that
                ' user in the profile editor of the system manager. With 0 every sheet type is
                ' open.
                vOpcNode(10).Comentario = "0-Não, 1-Sim (Se assinalado com 0 e o usuário tendo acesso ao recurso Folha de"
                vOpcNode(10).Comentario = vOpcNode(10).Comentario & " Pagamento, este tem acesso a todos os tipos de Folha."
                vOpcNode(10).Comentario = vOpcNode(10).Comentario & " O assinalamento com 1 obriga, mesmo que o usuário tenha"
                vOpcNode(10).Comentario = vOpcNode(10).Comentario & " acesso ao recurso Folha de Pagamento, que as folhas"
                vOpcNode(10).Comentario = vOpcNode(10).Comentario & " sejam vinculadas específicamente ao usuário, esta vinculação"
                vOpcNode(10).Comentario = vOpcNode(10).Comentario & " é realizada na edição do perfil no gerenciador do sistema)."
                vOpcNode(10).Opcoes(0) = "Não"
                vOpcNode(10).Opcoes(1) = "Sim"
                vOpcNode(10).Default = CHAR_0

                vOpcNode(11).NomeOpcao = "Dias de antecedência para mensagem de férias"
                vOpcNode(11).Mascara = ""
                vOpcNode(11).Tipo = D_INTEGER
                ' Two characters, so at most 99 days before the second vacation period expires.
                vOpcNode(11).Tamanho = 2
                vOpcNode(11).Acesso = 1
                vOpcNode(11).Comentario = "Informe o número de dias de antecedência com o qual deve ser verificado o vencimento"
                ' The entry types to check come from entry 12, and the situations from entry 14.
                ' This one holds only the lead time.
                vOpcNode(11).Comentario = vOpcNode(11).Comentario & " do segundo período de férias."
                vOpcNode(11).Opcoes(0) = "Valor informado"
                vOpcNode(11).Opcoes(1) = "0"
                vOpcNode(11).Default = CHAR_0

                vOpcNode(12).NomeOpcao = "Tipos de pessoa para verificação de férias"
                vOpcNode(12).Mascara = ""
                vOpcNode(12).Tipo = D_STRING
                vOpcNode(12).Tamanho = 50
                vOpcNode(12).Acesso = 1
                ' The codes are person types, written as two-letter codes separated by commas, as
                ' in the example that follows.
                vOpcNode(12).Comentario = "Informe os tipos de pessoa alvo da verificação de segundo período de férias a vencer."
                vOpcNode(12).Comentario = vOpcNode(12).Comentario & " Esta informação deve ser efetuada como no exemplo a seguir:"
                ' The comma list must fit in Tamanho 50. Two-letter codes take 2 characters plus 1
                ' comma each after the first, so 17 codes (17 × 2 + 16 = 50) is the most that
                ' fits.
                vOpcNode(12).Comentario = vOpcNode(12).Comentario & " Ex.: MM,HM,HS"
                vOpcNode(12).Opcoes(0) = "Valor informado"
                vOpcNode(12).Opcoes(1) = "0"
                vOpcNode(12).Default = ""

                vOpcNode(13).NomeOpcao = "Método de cálculo de rateio por projeto utilizado"
                vOpcNode(13).Mascara = "#"
                vOpcNode(13).Tipo = D_INTEGER
                vOpcNode(13).Tamanho = 1
                vOpcNode(13).Acesso = 1
                ' Three choices, 0 to 2. Choice 2 extends choice 1 by also recording the lotação
                ' where the activity happens, per the help text.
                vOpcNode(13).Comentario = "0-Projeto (Padrão), 1-Projeto/Atividade, 2-Projeto/Atividade/Lotação"
                vOpcNode(13).Comentario = vOpcNode(13).Comentario & " (O assinalamento padrão é 0-Projeto"
                vOpcNode(13).Comentario = vOpcNode(13).Comentario & " onde os percentuais de rateio são defenidos em nível de"
                vOpcNode(13).Comentario = vOpcNode(13).Comentario & " projeto, 1-Projeto/Atividade indica que os percentuais"
                vOpcNode(13).Comentario = vOpcNode(13).Comentario & " de rateio são definidos em nível de atividade que é "
                vOpcNode(13).Comentario = vOpcNode(13).Comentario & " o detalhamento do projeto nas suas diversas atividades,"
                vOpcNode(13).Comentario = vOpcNode(13).Comentario & " fornecendo assim um nível de detalhe maior. Além da mudança"
                vOpcNode(13).Comentario = vOpcNode(13).Comentario & " da definição dos percetuais, outros campos e"
                ' The help text adds that choices 1 and 2 enable further fields and functions and
                ' depend on a special installation.
                vOpcNode(13).Comentario = vOpcNode(13).Comentario & " funcionalidades são ativadas, esta rotina depende de instalação especial,"
                vOpcNode(13).Comentario = vOpcNode(13).Comentario & " 2-Projeto/Atividade/Lotação é uma variação da opção 1(Projeto/Atividade),"
                vOpcNode(13).Comentario = vOpcNode(13).Comentario & " onde pode ser definida a lotação onde ocorre a atividade)."
                vOpcNode(13).Opcoes(0) = "Projeto (Padrão)"
                vOpcNode(13).Opcoes(1) = "Projeto/Atividade"
                vOpcNode(13).Opcoes(2) = "Projeto/Atividade/Lotação"
                ' Default CHAR_0 selects Projeto, which the first Opcoes label also marks as
                ' Padrão.
                vOpcNode(13).Default = CHAR_0

                vOpcNode(14).NomeOpcao = "Tipos de situação para verificação de férias"
                vOpcNode(14).Mascara = ""
                vOpcNode(14).Tipo = D_STRING
                vOpcNode(14).Tamanho = 50
                vOpcNode(14).Acesso = 1
                ' Situation codes of collaborators, written as comma-separated values as in the
                ' example that follows.
                vOpcNode(14).Comentario = "Informe os tipos de situação de colaborador alvo da verificação de segundo período de férias a vencer."
                vOpcNode(14).Comentario = vOpcNode(14).Comentario & " Esta informação deve ser efetuada como no exemplo a seguir:"
                ' The same 50-character limit applies. Two-digit situation codes separated by
                ' commas allow at most 17 of them.
                vOpcNode(14).Comentario = vOpcNode(14).Comentario & " Ex.: 01,02"
                vOpcNode(14).Opcoes(0) = "Valor informado"
                vOpcNode(14).Opcoes(1) = "0"
                vOpcNode(14).Default = ""

                vOpcNode(15).NomeOpcao = "TRCT - Utiliz. rubricas pré-determinadas (Port.1624)"
                vOpcNode(15).Mascara = "#"
                vOpcNode(15).Tipo = D_INTEGER
                vOpcNode(15).Tamanho = 1
                vOpcNode(15).Acesso = 1
                ' The help text counts parameters from 1, so "parâmetro 17" is vOpcNode(16), the
                ' TRCT rubric group just below. Inserting, removing or reordering entries shifts
                ' these numbers, and every help text that cites them would then point at the wrong
                ' setting.
                vOpcNode(15).Comentario = "0-Rubricas Humanus, 1-Rubricas Próprias do TRCT (O assinalamento padrão é 0-Rubricas Humanus,"
                vOpcNode(15).Comentario = vOpcNode(15).Comentario & " onde os códigos das rubricas impressas seguem a codificação do"
                vOpcNode(15).Comentario = vOpcNode(15).Comentario & " Humanus, o assinalamento com 1-Rubricas Próprias do TRCT, indica à"
                vOpcNode(15).Comentario = vOpcNode(15).Comentario & " rotina de geração do Termo que os códigos de rubricas impressas serão as"
                vOpcNode(15).Comentario = vOpcNode(15).Comentario & " específicas do TRCT, estas rubricas são codificadas no grupo de rubricas"
                vOpcNode(15).Comentario = vOpcNode(15).Comentario & " informado no parâmetro 17 a seguir.)"
                vOpcNode(15).Opcoes(0) = "Rubricas Humanus"
                vOpcNode(15).Opcoes(1) = "Rubricas Próprias do TRCT"
                vOpcNode(15).Default = CHAR_0

                vOpcNode(16).NomeOpcao = "TRCT - Grupo de Rubricas do TRCT (Port.1624)"
                vOpcNode(16).Mascara = ""
                vOpcNode(16).Tipo = D_INTEGER
                ' Tamanho 3 limits this group number to three characters. The later group entries
                ' for Banco de Horas, HomologNet, Port.2685, multiple links, alimony and averages
                ' allow four.
                vOpcNode(16).Tamanho = 3
                vOpcNode(16).Acesso = 1
                vOpcNode(16).Comentario = "Neste parâmetro é informado o número do grupo de rubricas onde estão codificadas as rubricas"
                vOpcNode(16).Comentario = vOpcNode(16).Comentario & " próprias do TRCT."
                vOpcNode(16).Opcoes(0) = "Valor informado"
                vOpcNode(16).Opcoes(1) = "0"
                ' The TRCT rubric group is consulted only when entry 15 selects 1, per the help
                ' text of entry 15.
                vOpcNode(16).Default = CHAR_0

                vOpcNode(17).NomeOpcao = "Rateio proj./ativ. precedido por rateio por lotação"
                vOpcNode(17).Mascara = "#"
                vOpcNode(17).Tipo = D_INTEGER
                vOpcNode(17).Tamanho = 1
                vOpcNode(17).Acesso = 1
                ' With 1 running the project/activity apportionment first runs the apportionment
                ' by movement lotação. With 0 it runs alone.
                vOpcNode(17).Comentario = "0-Não (Padrão), 1-Sim (O assinalamento padrão é 0-Não,"
                vOpcNode(17).Comentario = vOpcNode(17).Comentario & " indicando assim que o rateio por projeto/atividade não é"
                vOpcNode(17).Comentario = vOpcNode(17).Comentario & " precedido pelo rateio por lotação-movimento, o assinalamento"
                vOpcNode(17).Comentario = vOpcNode(17).Comentario & " com 1-Sim, indica que ao ser acionado o rateio por projeto/"
                vOpcNode(17).Comentario = vOpcNode(17).Comentario & " atividade, o mesmo é precedido pelo rateio por lotação-movimento.)"
                vOpcNode(17).Opcoes(0) = "Não"
                vOpcNode(17).Opcoes(1) = "Sim"
                vOpcNode(17).Default = CHAR_0

                vOpcNode(18).NomeOpcao = "Imprime todas as rubricas do TRCT (Port.1624)"
                vOpcNode(18).Mascara = "#"
                vOpcNode(18).Tipo = D_INTEGER
                vOpcNode(18).Tamanho = 1
                vOpcNode(18).Acesso = 1
                ' With 1 every rubric of the official TRCT model is printed, those with no value
                ' showing zero. With 0 only rubrics the collaborator actually has are printed.
                vOpcNode(18).Comentario = "0-Não (Padrão), 1-Sim (O assinalamento padrão é 0-Não,"
                vOpcNode(18).Comentario = vOpcNode(18).Comentario & " indicando assim que somente as rubricas que o colaborador"
                vOpcNode(18).Comentario = vOpcNode(18).Comentario & " efetivamente possuir serão impressas, já o assinalamento"
                vOpcNode(18).Comentario = vOpcNode(18).Comentario & " com 1-Sim, indica que todas as rubricas do modelo oficial do TRCT"
                vOpcNode(18).Comentario = vOpcNode(18).Comentario & " serão impressas, mesmo as sem valor, neste caso serão impressas"
                vOpcNode(18).Comentario = vOpcNode(18).Comentario & " com o valor zerado.)"
                vOpcNode(18).Opcoes(0) = "Não"
                vOpcNode(18).Opcoes(1) = "Sim"
                vOpcNode(18).Default = CHAR_0

                vOpcNode(19).NomeOpcao = "Método de cálculo de rescisão complementar"
                vOpcNode(19).Mascara = "#"
                vOpcNode(19).Tipo = D_INTEGER
                vOpcNode(19).Tamanho = 1
                vOpcNode(19).Acesso = 1
                ' Choices are 1 and 2, and Opcoes(0) stays unset.
                vOpcNode(19).Comentario = "1-Parâmetro de cálculo único por competência, 2-Parâmetros de cálculo múltiplos por"
                ' With the first method one calculation parameter is created per month. With the
                ' second one is created for each month that had a rescission, so one month can
                ' hold several complementary-sheet parameters.
                vOpcNode(19).Comentario = vOpcNode(19).Comentario & " competência (O primeiro método é o padrão, neste caso"
                vOpcNode(19).Comentario = vOpcNode(19).Comentario & " é criado um parâmetro de cálculo por competência, sendo"
                vOpcNode(19).Comentario = vOpcNode(19).Comentario & " adequado o campo Início de Vigência da Folha Original"
                vOpcNode(19).Comentario = vOpcNode(19).Comentario & " para cada rescisão originária de meses diferentes,"
                vOpcNode(19).Comentario = vOpcNode(19).Comentario & " no segundo método é criado um parâmetro de cálculo"
                vOpcNode(19).Comentario = vOpcNode(19).Comentario & " para cada mês no qual ocorreu uma rescisão que sofrerá"
                vOpcNode(19).Comentario = vOpcNode(19).Comentario & " cálculo complementar, podendo assim ser gerado vários"
                vOpcNode(19).Comentario = vOpcNode(19).Comentario & " parâmetros de cálculo de folha complementar"
                vOpcNode(19).Comentario = vOpcNode(19).Comentario & " para a mesma competência.)"
                vOpcNode(19).Opcoes(1) = "Parâmetro de cálculo único por competência"
                vOpcNode(19).Opcoes(2) = "Parâmetros de cálculo múltiplos por competência"
                ' Default CHAR_1 lines up with the first method, which the help text calls the
                ' standard.
                vOpcNode(19).Default = CHAR_1

                vOpcNode(20).NomeOpcao = "Remuneração para Fins Rescisórios - TRCT"
                vOpcNode(20).Mascara = "#"
                vOpcNode(20).Tipo = D_INTEGER
                vOpcNode(20).Tamanho = 1
                vOpcNode(20).Acesso = 1
                ' Choices run 1 to 4 and index 0 is unset. The string default "4" selects
                ' "Remuneração Mês Anterior (SEFIP)".
                vOpcNode(20).Comentario = "Define a Remuneração para o preenchimento do campo 23 do TRCT."
                vOpcNode(20).Comentario = vOpcNode(20).Comentario & " (1-Salário Básico Contratual, "
                vOpcNode(20).Comentario = vOpcNode(20).Comentario & " 2-Rubrica Com Vínculo 'MaiorRem',"
                vOpcNode(20).Comentario = vOpcNode(20).Comentario & " 3-Rubrica Com Vínculo 'RemCaged',"
                vOpcNode(20).Comentario = vOpcNode(20).Comentario & " 4-Remuneração Mês Anterior (SEFIP).)"
                vOpcNode(20).Opcoes(1) = "Salário Básico Contratual"
                vOpcNode(20).Opcoes(2) = "Rubrica Com Vínculo 'MaiorRem'"
                vOpcNode(20).Opcoes(3) = "Rubrica Com Vínculo 'RemCaged'"
                vOpcNode(20).Opcoes(4) = "Remuneração Mês Anterior (SEFIP)"
                ' This default is a literal string rather than a CHAR_ constant. The choice it
                ' names, index 4, is the last of the four set below.
                vOpcNode(20).Default = "4"

                vOpcNode(21).NomeOpcao = "Tratamento campo 21 TRCT - (Port.1621)"
                vOpcNode(21).Mascara = ""
                vOpcNode(21).Tipo = D_STRING
                vOpcNode(21).Tamanho = 50
                vOpcNode(21).Acesso = 1
                ' Optional list of contract types, typically experience contracts, for which field
                ' 21 of the TRCT is filled as an indefinite-term contract once rescission falls
                ' after the contract's expiry or extension.
                vOpcNode(21).Comentario = "Campo de preenchimento opcional, mas se preenchido devem ser informados os tipos de contratos,"
                vOpcNode(21).Comentario = vOpcNode(21).Comentario & " tipicamente contratos de experiência, para os quais o campo 21 do TRCT"
                vOpcNode(21).Comentario = vOpcNode(21).Comentario & " deve ser preenchido com 1-Contrato de trabalho por prazo indeterminado"
                vOpcNode(21).Comentario = vOpcNode(21).Comentario & " quando a data de rescisão for posterior à data de vencimento"
                vOpcNode(21).Comentario = vOpcNode(21).Comentario & " ou da prorrogação do contrato de trabalho. Uso típico para as situações"
                vOpcNode(21).Comentario = vOpcNode(21).Comentario & " nas quais o empregado passou pelo período de experiência mas o cadastro "
                vOpcNode(21).Comentario = vOpcNode(21).Comentario & " continuou assinalado com o tipo de contrato como sendo por experiência."
                vOpcNode(21).Comentario = vOpcNode(21).Comentario & " Esta informação deve ser efetuada separando os tipos de contrato por vírgula,"
                ' No Opcoes and no Default are set on this entry. Single-digit contract codes
                ' separated by commas fit 25 of them in Tamanho 50, since 25 + 24 = 49, while a
                ' 26th needs 51.
                vOpcNode(21).Comentario = vOpcNode(21).Comentario & " conforme o exemplo: Ex.: 1,2"

                vOpcNode(22).NomeOpcao = "Emitir Aviso de Vencto. de Férias Diariamente"
                vOpcNode(22).Mascara = "#"
                vOpcNode(22).Tipo = D_INTEGER
                vOpcNode(22).Tamanho = 1
                vOpcNode(22).Acesso = 1
                ' The help text closes its parenthesis within this first fragment, then adds a
                ' sentence after it saying that sending needs an e-mail server and account set up.
                vOpcNode(22).Comentario = "0-Não, 1-Sim (O padrão é 0-Não, ou seja, emitir apenas uma vez.)"
                vOpcNode(22).Comentario = vOpcNode(22).Comentario & " É Necessário ter um servidor e conta de e-mails cadastrada para esta finalidade."
                vOpcNode(22).Opcoes(0) = "Não"
                vOpcNode(22).Opcoes(1) = "Sim"
                vOpcNode(22).Default = CHAR_0

                vOpcNode(23).NomeOpcao = "Causas de Rescisão para Aviso Prévio Proporcional"
                vOpcNode(23).Mascara = ""
                vOpcNode(23).Tipo = D_STRING
                vOpcNode(23).Tamanho = 50
                vOpcNode(23).Acesso = 1
                ' Rescission causes not listed here are left out of the proportional notice
                ' calculation. An empty value therefore affects none of them, per the help text.
                vOpcNode(23).Comentario = "Informe as causas de rescisão do Humanus sobre as quais deve ser calculado o "
                vOpcNode(23).Comentario = vOpcNode(23).Comentario & " aviso prévio proporcional, as causas não informadas"
                vOpcNode(23).Comentario = vOpcNode(23).Comentario & " não serão afetadas pelo cálculo proporcional."
                ' Two-digit causes separated by commas fit 17 within Tamanho 50, since 17 × 2 + 16
                ' = 50.
                vOpcNode(23).Comentario = vOpcNode(23).Comentario & " Exemplo de informação: 02,04"
                vOpcNode(23).Opcoes(0) = "Valor informado"
                vOpcNode(23).Opcoes(1) = "0"
                vOpcNode(23).Default = ""

                vOpcNode(24).NomeOpcao = "Grupo de Rubricas para Banco de Horas"
                vOpcNode(24).Mascara = ""
                vOpcNode(24).Tipo = D_INTEGER
                ' Four characters allow group numbers up to 9999 for the Banco de Horas report.
                vOpcNode(24).Tamanho = 4
                vOpcNode(24).Acesso = 1
                vOpcNode(24).Comentario = "Neste parâmetro é informado o número do grupo de rubricas onde estão codificadas as rubricas"
                vOpcNode(24).Comentario = vOpcNode(24).Comentario & " para processamento do relatório Banco de Horas."
                vOpcNode(24).Opcoes(0) = "Valor informado"
                vOpcNode(24).Opcoes(1) = "0"
                vOpcNode(24).Default = CHAR_0

                vOpcNode(25).NomeOpcao = "Aviso Prévio conta 3 dias a partir do segundo ano"
                vOpcNode(25).Mascara = "#"
                vOpcNode(25).Tipo = D_INTEGER
                vOpcNode(25).Tamanho = 1
                vOpcNode(25).Acesso = 1
                ' Worked from the help text: with 0, one completed year already gives 30 + 3 = 33
                ' days of notice. With 1, the 33 days are reached only at the end of the second
                ' year.
                vOpcNode(25).Comentario = "0-Não, 1-Sim (O padrão é 0-Não, ou seja, já ao completar 1 ano de admissão são"
                vOpcNode(25).Comentario = vOpcNode(25).Comentario & " considerados mais 3 dias de aviso prévio, com isso"
                vOpcNode(25).Comentario = vOpcNode(25).Comentario & " ao final de 1 ano o aviso prévio será de 33 dias,"
                vOpcNode(25).Comentario = vOpcNode(25).Comentario & " já o assinalamento com 1-Sim fará com que os 33 sejam"
                vOpcNode(25).Comentario = vOpcNode(25).Comentario & " alcançados somente ao completar o segundo ano a partir da admissão."
                vOpcNode(25).Opcoes(0) = "Não"
                vOpcNode(25).Opcoes(1) = "Sim"
                vOpcNode(25).Default = CHAR_0

                vOpcNode(26).NomeOpcao = "HomologNet - Grupo de Rubricas do HomologNet"
                vOpcNode(26).Mascara = ""
                vOpcNode(26).Tipo = D_INTEGER
                ' Four characters, the same width as the Banco de Horas group in entry 24.
                vOpcNode(26).Tamanho = 4
                vOpcNode(26).Acesso = 1
                vOpcNode(26).Comentario = "Neste parâmetro é informado o número do grupo de rubricas onde estão codificadas as rubricas"
                vOpcNode(26).Comentario = vOpcNode(26).Comentario & " próprias do HomologNet."
                vOpcNode(26).Opcoes(0) = "Valor informado"
                vOpcNode(26).Opcoes(1) = "0"
                vOpcNode(26).Default = CHAR_0

                vOpcNode(27).NomeOpcao = "TRCT - Grupo de Rubricas TRCT (Port.2685)"
                vOpcNode(27).Mascara = ""
                vOpcNode(27).Tipo = D_INTEGER
                ' A separate group from the TRCT group of entry 16, and one character wider, for
                ' the model instituted by Portaria 2.685.
                vOpcNode(27).Tamanho = 4
                vOpcNode(27).Acesso = 1
                vOpcNode(27).Comentario = "Neste parâmetro é informado o número do grupo de rubricas onde estão codificadas as rubricas"
                vOpcNode(27).Comentario = vOpcNode(27).Comentario & " próprias do modelo TRCT instituído pela Portaria 2.685."
                vOpcNode(27).Opcoes(0) = "Valor informado"
                vOpcNode(27).Opcoes(1) = "0"
                vOpcNode(27).Default = CHAR_0

                'Tipo do Histórico de Contrato que devem sofrer alteração (Portarias 3245/14 e 3,116/15)
                'Type do parâmetro: D_STRING
                vOpcNode(28).NomeOpcao = "Tipo de Contrato sujeitos à alteração"
                vOpcNode(28).Mascara = ""
                vOpcNode(28).Tipo = D_STRING
                vOpcNode(28).Tamanho = 50
                vOpcNode(28).Acesso = 1
                ' Lists the contract-type codes that the calculation changes automatically when a
                ' contract or its extension expires. Entry 29 holds the code they change to.
                vOpcNode(28).Comentario = "Neste parâmetro é informado qual ou quais códigos de tipo de contrato são alterados"
                vOpcNode(28).Comentario = vOpcNode(28).Comentario & " automaticamente pelo cálculo quando do vencimento do contrato e/ou de sua prorrogação."
                vOpcNode(28).Comentario = vOpcNode(28).Comentario & " Exemplo de informação: 1,2"
                ' Both Opcoes are empty strings, so this entry has no "Valor informado" label,
                ' unlike most value entries.
                vOpcNode(28).Opcoes(0) = ""
                vOpcNode(28).Opcoes(1) = ""
                vOpcNode(28).Default = ""

                'Tipo do Histórico de Contrato após vencimento (Portarias 3245/14 e 3,116/15)
                'Type do parâmetro: D_STRING
                vOpcNode(29).NomeOpcao = "Tipo de Contrato após Vencimento"
                vOpcNode(29).Mascara = ""
                vOpcNode(29).Tipo = D_STRING
                vOpcNode(29).Tamanho = 50
                vOpcNode(29).Acesso = 1
                ' Holds the single contract-type code assumed after expiry. The switch happens
                ' when the consolidating payroll runs, per the help text.
                vOpcNode(29).Comentario = "Neste parâmetro é informado qual código de tipo de contrato é assumido após o vencimento"
                vOpcNode(29).Comentario = vOpcNode(29).Comentario & " do contrato de trabalho e/ou de sua prorrogação. Esta alteração"
                vOpcNode(29).Comentario = vOpcNode(29).Comentario & " é efetuada automaticamente na execução da folha de pagamento consolidadora."
                vOpcNode(29).Opcoes(0) = ""
                vOpcNode(29).Opcoes(1) = ""
                vOpcNode(29).Default = ""

                'Tratamento nas 3 últimas remunerações de Seguro Desemprego (Res. 621/2020)
                vOpcNode(30).NomeOpcao = "Apuração 3 Últimos Salários Req. Seg.Desemprego"
                vOpcNode(30).Mascara = "#"
                vOpcNode(30).Tipo = D_INTEGER
                vOpcNode(30).Tamanho = 1
                vOpcNode(30).Acesso = 1
                ' For a rescission in month M, option 1 takes M, M-1 and M-2 as the last three
                ' salaries, and option 2 takes M-1, M-2 and M-3.
                vOpcNode(30).Comentario = "1-A partir do mês da rescisão, 2-A partir do mês anterior à rescisão"
                ' Choices are 1 and 2, so Opcoes(0) stays unset, as on the other 1-or-2 entries of
                ' this module.
                vOpcNode(30).Comentario = vOpcNode(30).Comentario & " (O primeiro método (1-A partir do mês da rescisão)"
                vOpcNode(30).Comentario = vOpcNode(30).Comentario & " considera o mês da rescisão"
                vOpcNode(30).Comentario = vOpcNode(30).Comentario & " como sendo o primeiro dos últimos 3 salários, "
                vOpcNode(30).Comentario = vOpcNode(30).Comentario & " o segundo (2-A partir do mês anterior à rescisão)"
                vOpcNode(30).Comentario = vOpcNode(30).Comentario & " considera o mês anterior à rescisão como sendo o"
                vOpcNode(30).Comentario = vOpcNode(30).Comentario & " primeiro dos últimos 3 salários.)"
                vOpcNode(30).Opcoes(1) = "A partir do mês da rescisão"
                vOpcNode(30).Opcoes(2) = "A partir do mês anterior à rescisão"
                ' Default CHAR_1 selects counting from the rescission month itself.
                vOpcNode(30).Default = CHAR_1

                'Grupos de rubrica(s) relacionada(s) com eventuais gráficos financeiros
                vOpcNode(31).NomeOpcao = "Grupo de Rubricas Gráficos Financeiros"
                vOpcNode(31).Mascara = ""
                vOpcNode(31).Tipo = D_STRING
                vOpcNode(31).Tamanho = 50
                vOpcNode(31).Acesso = 1
                ' Lists the rubric groups whose views the financial charts show. No Opcoes are set
                ' on this entry.
                vOpcNode(31).Comentario = "Informe os grupos de rubricas ao qual estão vinculados as visões"
                vOpcNode(31).Comentario = vOpcNode(31).Comentario & " refletidas pelos gráficos financeiros."
                vOpcNode(31).Comentario = vOpcNode(31).Comentario & " Esta informação deve ser efetuada separando os grupos por vírgula,"
                ' Groups of differing lengths share the 50 characters. The example 1,11,15 uses 7
                ' of them.
                vOpcNode(31).Comentario = vOpcNode(31).Comentario & " conforme o exemplo: Ex.: 1,11,15"
                vOpcNode(31).Default = ""

                vOpcNode(32).NomeOpcao = "Cancelamento de cálculo somente por supervisor"
                vOpcNode(32).Mascara = "#"
                vOpcNode(32).Tipo = D_INTEGER
                vOpcNode(32).Tamanho = 1
                vOpcNode(32).Acesso = 1
                ' With 1 only the supervisor user can cancel a calculated sheet. With 0 anyone
                ' allowed to calculate it can also cancel it.
                vOpcNode(32).Comentario = "0-Não, 1-Sim (Se assinalado com 0 qualquer usuário com permissão para calcular"
                vOpcNode(32).Comentario = vOpcNode(32).Comentario & " uma folha também poderá cancelá-la, assinalado"
                vOpcNode(32).Comentario = vOpcNode(32).Comentario & " com 1, somente o usuário supervisor poderá cancelar"
                vOpcNode(32).Comentario = vOpcNode(32).Comentario & " a folha.)"
                vOpcNode(32).Opcoes(0) = "Não"
                vOpcNode(32).Opcoes(1) = "Sim"
                vOpcNode(32).Default = CHAR_0

                'Grupo de rubrica(s) relacionada(s) aos múltiplos vínculos do empregado (Parâmetros 34 e 38)
                vOpcNode(33).NomeOpcao = "eSocial - Grupo de Rubricas Múltiplos Vínculos"
                vOpcNode(33).Mascara = ""
                vOpcNode(33).Tipo = D_INTEGER
                vOpcNode(33).Tamanho = 4
                vOpcNode(33).Acesso = 1
                vOpcNode(33).Comentario = "Neste parâmetro é informado o número do grupo de rubricas onde estão codificadas as rubricas"
                ' Each subgroup of this group stands for one extra employment link, and the
                ' rubrics tied to it carry the amount received through that link.
                vOpcNode(33).Comentario = vOpcNode(33).Comentario & " que identificam eventuais múltiplos vínculos do colaborador, cada subgrupo"
                vOpcNode(33).Comentario = vOpcNode(33).Comentario & " identifica um vínculo, onde devem ser vinculadas as rubricas que identificam"
                vOpcNode(33).Comentario = vOpcNode(33).Comentario & " o valor recebido por aquele vínculo."
                ' Counting from 1, parâmetro 39 is vOpcNode(38), the user field that lists the
                ' multiple employment links. That entry in turn cites this one as parâmetro 34, so
                ' the two must move together.
                vOpcNode(33).Comentario = vOpcNode(33).Comentario & " Este parâmetro trabalha em conjunto com o parâmetro 39."
                vOpcNode(33).Opcoes(0) = "Valor informado"
                vOpcNode(33).Opcoes(1) = "0"
                vOpcNode(33).Default = CHAR_0

                'Grupo de rubrica(s) relacionada(s) as Pensões Alimentícias do empregado (Parâmetros 34 e 38)
                vOpcNode(34).NomeOpcao = "eSocial - Grupo de Rubricas Pensão Alimentícia"
                vOpcNode(34).Mascara = ""
                vOpcNode(34).Tipo = D_INTEGER
                vOpcNode(34).Tamanho = 4
                vOpcNode(34).Acesso = 1
                ' One subgroup per alimony recipient, attached in the dependants register.
                ' Matching subgroup and dependant numbers is only a suggestion, per the help text.
                vOpcNode(34).Comentario = "Neste parâmetro é informado o número do grupo de rubricas onde estão codificadas as rubricas"
                vOpcNode(34).Comentario = vOpcNode(34).Comentario & " que identificam os valores de pensão alimentícia associados a cada dependente,"
                vOpcNode(34).Comentario = vOpcNode(34).Comentario & " para cada dependente que recebe pensão alimentícia deve ser associado um subgrupo"
                vOpcNode(34).Comentario = vOpcNode(34).Comentario & " no cadastro de dependentes, preferencialmente"
                vOpcNode(34).Comentario = vOpcNode(34).Comentario & " conforme o número do dependente, por exemplo, "
                vOpcNode(34).Comentario = vOpcNode(34).Comentario & " Subgrupo 1 identifica o valor pago ao dependente 1, "
                vOpcNode(34).Comentario = vOpcNode(34).Comentario & " Subgrupo 2 identifica o valor pago ao dependente 2, e assim sucessivamente"
                vOpcNode(34).Comentario = vOpcNode(34).Comentario & " para todos os dependentes que recebem pensão alimentícia,"
                ' Any subgroup may be linked to any dependant, so subgroup 3 paying dependant 1 is
                ' allowed.
                vOpcNode(34).Comentario = vOpcNode(34).Comentario & " de qualquer forma é possível vincular qualquer subgrupo a um dependente,"
                vOpcNode(34).Comentario = vOpcNode(34).Comentario & " a padronização direta entre subgrupo e número de dependente é uma sugestão."
                vOpcNode(34).Opcoes(0) = "Valor informado"
                vOpcNode(34).Opcoes(1) = "0"
                vOpcNode(34).Default = CHAR_0

                'Índice que identifica que rotina será efetivamente utilizada na Integração Contabilização Ativa
                vOpcNode(35).NomeOpcao = "Rotina de Integração Contabilização Ativa"
                vOpcNode(35).Mascara = "#"
                vOpcNode(35).Tipo = D_INTEGER
                vOpcNode(35).Tamanho = 1
                vOpcNode(35).Acesso = 1
                ' Choices are 1 and 2 with Opcoes(0) left unset. The help text warns that the
                ' choice covers the whole accounting process.
                vOpcNode(35).Comentario = "1-Padrão (Original), 2-Extendida"
                vOpcNode(35).Comentario = vOpcNode(35).Comentario & " (A primeira opção (1-Padrão (Original)"
                vOpcNode(35).Comentario = vOpcNode(35).Comentario & " identifica a rotina padrão do Humanus, que é o processo"
                vOpcNode(35).Comentario = vOpcNode(35).Comentario & " originalmente implementado e que atende a maioria dos"
                vOpcNode(35).Comentario = vOpcNode(35).Comentario & " clientes, a segunda (2-Extendida) identifica um processo"
                vOpcNode(35).Comentario = vOpcNode(35).Comentario & " mais recente, com mais campos de apoio, sendo a rotina"
                ' Per the help text the extended routine is used automatically when financial
                ' integration is on, and stored 2 selects it even when that integration is off.
                vOpcNode(35).Comentario = vOpcNode(35).Comentario & " automaticamente utilizada quando a Integração Financeira"
                vOpcNode(35).Comentario = vOpcNode(35).Comentario & " está ativa (Parâm. 14 do Cad. Opções deste módulo),"
                vOpcNode(35).Comentario = vOpcNode(35).Comentario & " podendo ser utilizada mesmo quando a rotina de Integração"
                vOpcNode(35).Comentario = vOpcNode(35).Comentario & " Financeira não está ativa, desde que o presente parâmetro"
                vOpcNode(35).Comentario = vOpcNode(35).Comentario & " seja assinalado com 2. A utilização de uma rotina ou outra"
                vOpcNode(35).Comentario = vOpcNode(35).Comentario & " é uma opção de implantação do Humanus ou de trabalho de"
                vOpcNode(35).Comentario = vOpcNode(35).Comentario & " consultoria porque abrange todo processo de contabilização,"
                vOpcNode(35).Comentario = vOpcNode(35).Comentario & " não podendo ser alterada sem um estudo prévio.)"
                ' Choices are 1 and 2, and Opcoes(0) stays unset.
                vOpcNode(35).Opcoes(1) = "Padrão (Original)"
                vOpcNode(35).Opcoes(2) = "Extendida"
                vOpcNode(35).Default = CHAR_1 '1 - (Original)

                'Controle para Programação de Férias - Portal Web
                vOpcNode(36).NomeOpcao = "Controle para Programação de Férias - Portal Web"
                vOpcNode(36).Mascara = ""
                vOpcNode(36).Tipo = D_STRING
                ' Tipo is D_STRING even though the content is a day count. Three characters hold
                ' values up to 999.
                vOpcNode(36).Tamanho = 3
                vOpcNode(36).Acesso = 1
                ' Three characters hold day counts up to the 120 named in the help text. Worked
                ' from that text: with 30 entered and a vacation starting 20 days from today,
                ' today plus 30 falls after the start, so the portal refuses the schedule.
                vOpcNode(36).Comentario = "0-Padrão Desabilitado / até 120 dias."
                vOpcNode(36).Comentario = vOpcNode(36).Comentario & " Para utilizar esta rotina, inserir a quantidade de dias"
                vOpcNode(36).Comentario = vOpcNode(36).Comentario & " a ser utilizada no controle da programação de férias,"
                vOpcNode(36).Comentario = vOpcNode(36).Comentario & " sendo esta somada com a data atual."
                vOpcNode(36).Comentario = vOpcNode(36).Comentario & " Se a data atual somada a quantidade de dias for "
                vOpcNode(36).Comentario = vOpcNode(36).Comentario & " posterior a data de início da fruição de férias, "
                vOpcNode(36).Comentario = vOpcNode(36).Comentario & " o colaborador não poderá programar as férias via Portal Web."
                vOpcNode(36).Comentario = vOpcNode(36).Comentario & " Esta verificação será realizada ao clicar no botão "
                vOpcNode(36).Comentario = vOpcNode(36).Comentario & " 'Salvar' da tela de programação de férias."
                vOpcNode(36).Opcoes(0) = "Valor informado"
                vOpcNode(36).Opcoes(1) = "0"
                vOpcNode(36).Default = CHAR_0

                'Rotina de integração do cadastro de rubricas fixas estruturado
                vOpcNode(37).NomeOpcao = "Cadastro de Rubricas Fixas Estruturado"
                vOpcNode(37).Mascara = "#"
                vOpcNode(37).Tipo = D_INTEGER
                vOpcNode(37).Tamanho = 1
                vOpcNode(37).Acesso = 1
                ' The help text calls 1 the standard setting, in step with the CHAR_1 default
                ' below, as on Pessoal entry 6.
                vOpcNode(37).Comentario = "0-Não, 1-Sim (O assinalamento com 1 (padrão) indica que é utilizado"
                vOpcNode(37).Comentario = vOpcNode(37).Comentario & " o cadastro de rubricas fixas estruturado com"
                vOpcNode(37).Comentario = vOpcNode(37).Comentario & " exibição das rubricas em grid, inclusive na opção"
                vOpcNode(37).Comentario = vOpcNode(37).Comentario & " individual são exibidas todas as rubricas fixas"
                vOpcNode(37).Comentario = vOpcNode(37).Comentario & " as quais o colaborador está sujeito, inclusive"
                vOpcNode(37).Comentario = vOpcNode(37).Comentario & " as herdadas de abrangências superiores,"
                vOpcNode(37).Comentario = vOpcNode(37).Comentario & " já o assinalamento com 0 indica"
                vOpcNode(37).Comentario = vOpcNode(37).Comentario & " que é utilizado o cadastro de rubricas fixas"
                ' With 0 the earlier fixed-rubric register is used. With 1 every fixed rubric
                ' applying to the collaborator is shown, including those inherited from wider
                ' scopes.
                vOpcNode(37).Comentario = vOpcNode(37).Comentario & " anterior."
                vOpcNode(37).Opcoes(0) = "Não"
                vOpcNode(37).Opcoes(1) = "Sim"
                vOpcNode(37).Default = CHAR_1

                'Nro. de campo de usário utilizado para o armazenamento das informações de múltiplos vínculos do colaborador
                vOpcNode(38).NomeOpcao = "eSocial - Campo de Usuário Múltiplos Vínculos"
                vOpcNode(38).Mascara = ""
                vOpcNode(38).Tipo = D_INTEGER
                ' Tamanho 4 holds the number of one user field. The comma list of further user
                ' fields lives inside that field, not in this entry.
                vOpcNode(38).Tamanho = 4
                vOpcNode(38).Acesso = 1
                vOpcNode(38).Comentario = "Neste parâmetro é informado o número do campo de usuário que contém a lista dos números de campos de"
                vOpcNode(38).Comentario = vOpcNode(38).Comentario & " usuário (separados por vírgula) onde constam as informações dos múltiplos vínculos do colaborador, sendo que o campo texto"
                vOpcNode(38).Comentario = vOpcNode(38).Comentario & " destes campos de usuário apontados devem ser preenchidos com o tipo de inscrição, nro. de inscrição da empresa originária da remuneração,"
                vOpcNode(38).Comentario = vOpcNode(38).Comentario & " o número do subgrupo que contém a rubrica identificadora da remuneração, e a categoria do colaborador nesta empresa, conforme exemplo: "
                ' The sample shows the layout of each pointed-to field: inscription type,
                ' inscription number, subgroup number and category, joined by hyphens. It is a
                ' format example, not a stored default.
                vOpcNode(38).Comentario = vOpcNode(38).Comentario & " 1-123456780000156-3-101."
                ' Parâmetro 34 here is vOpcNode(33), the rubric group for multiple employment
                ' links, counted from 1.
                vOpcNode(38).Comentario = vOpcNode(38).Comentario & " Este parâmetro trabalha em conjunto com o parâmetro 34."
                vOpcNode(38).Opcoes(0) = "Valor informado"
                vOpcNode(38).Opcoes(1) = "0"
                vOpcNode(38).Default = CHAR_0

                'Retorno das Férias
                vOpcNode(39).NomeOpcao = "Retorno das Férias"
                vOpcNode(39).Mascara = "#"
                vOpcNode(39).Tipo = D_INTEGER
                vOpcNode(39).Tamanho = 1
                vOpcNode(39).Acesso = 1
                ' Per the help text, a blank value and 0 both keep the calendar-based return date.
                ' Only 1 switches to the day after the vacation ends.
                vOpcNode(39).Comentario = "0-Padrão do Sistema, 1-Dia posterior a data de término."
                ' Blank and 0 are treated alike, so clearing the value is the same as choosing
                ' Padrão do Sistema.
                vOpcNode(39).Comentario = vOpcNode(39).Comentario & " Deixando esta informação em branco ou informando zero (0)"
                vOpcNode(39).Comentario = vOpcNode(39).Comentario & " mantém a forma atual de como é calculada a data de retorno"
                vOpcNode(39).Comentario = vOpcNode(39).Comentario & " considerando o calendário para seu preenchimento."
                vOpcNode(39).Comentario = vOpcNode(39).Comentario & " Ao informar o conteúdo um (1), o sistema considera como data"
                vOpcNode(39).Comentario = vOpcNode(39).Comentario & " de retorno o dia posterior a data de término das férias."
                vOpcNode(39).Opcoes(0) = "Padrão do Sistema"
                vOpcNode(39).Opcoes(1) = "Dia posterior a data de término"
                vOpcNode(39).Default = CHAR_0

                'Rotina que determinará o algoritmo que montará uma folha complementar
                vOpcNode(40).NomeOpcao = "Abrangência das Folhas Complementares"
                vOpcNode(40).Mascara = ""
                vOpcNode(40).Tipo = D_INTEGER
                vOpcNode(40).Tamanho = 1
                vOpcNode(40).Acesso = 1
                ' Choice 1 keeps only collaborators from the original sheet who are still active.
                ' Choice 2 takes everyone from that sheet, active or dismissed.
                vOpcNode(40).Comentario = "1-Colaboradores da folha original que continuam ativos (Padrão),"
                vOpcNode(40).Comentario = vOpcNode(40).Comentario & " 2-Todos os colaboadores da folha original, "
                vOpcNode(40).Comentario = vOpcNode(40).Comentario & " independente de estarem ativos ou desligados atualmente."
                ' Choices are 1 and 2, and Opcoes(0) stays unset.
                vOpcNode(40).Opcoes(1) = "Colaboradores ativos atualmente"
                vOpcNode(40).Opcoes(2) = "Colaboradores ativos originalmente"
                ' Default CHAR_1 selects the active-collaborators rule, which the help text marks
                ' as Padrão.
                vOpcNode(40).Default = CHAR_1

                'reserva por causa da verificação por data de criação
                vOpcNode(41).NomeOpcao = "Reserva do Sistema"
                ' This placeholder holds index 41, so entries 42 to 45 keep their positions and
                ' their 1-based numbers 43 to 46. Removing it would renumber them.
                vOpcNode(41).Mascara = ""
                vOpcNode(41).Tipo = D_STRING
                vOpcNode(41).Tamanho = 4
                vOpcNode(41).Acesso = 1
                vOpcNode(41).Comentario = ""
                vOpcNode(41).Opcoes(0) = ""
                vOpcNode(41).Opcoes(1) = ""
                vOpcNode(41).Default = ""

                'Grupo de rubricas para gravação dos itens necessários para o calculo da média em subgrupos distintos
                vOpcNode(42).NomeOpcao = "Grupo de Rubricas Cálculo Médias"
                vOpcNode(42).Mascara = ""
                vOpcNode(42).Tipo = D_INTEGER
                vOpcNode(42).Tamanho = 4
                vOpcNode(42).Acesso = 1
                ' The group lists subgroups, each naming a main rubric that receives the average.
                ' The linked rubrics repeat that main rubric and add the others that are summed
                ' with it.
                vOpcNode(42).Comentario = "Neste parâmetro é informado o número do grupo de rubricas onde estão codificadas os subgrupos e as rubricas"
                vOpcNode(42).Comentario = vOpcNode(42).Comentario & " que identificam as rubricas principais e as rubricas que devem ser somadas no"
                vOpcNode(42).Comentario = vOpcNode(42).Comentario & " cálculo das médias (tratadas como se fossem somente uma rubrica), no subgrupo deve ser informada a rubrica"
                vOpcNode(42).Comentario = vOpcNode(42).Comentario & " principal, ou seja, aquela que assume a média, na vinculação das rubricas deve ser repetida"
                vOpcNode(42).Comentario = vOpcNode(42).Comentario & " a rubrica principal e também assinalado as demais rubricas participantes da média."
                vOpcNode(42).Comentario = vOpcNode(42).Comentario & " Este assinalamento é utilizado pela função CalcMedia no seu parâmetro 'fixaDivisor'"
                ' CalcMedia reads this group only when its fixaDivisor argument is 3. Apart from
                ' that it behaves as with fixaDivisor 2, per the help text.
                vOpcNode(42).Comentario = vOpcNode(42).Comentario & " quando preenchido com 3 (três), e salvo a condição acima, funciona de forma idêntica"
                vOpcNode(42).Comentario = vOpcNode(42).Comentario & " ao parâmetro 'fixaDivisor' igual a 2(dois)."
                vOpcNode(42).Opcoes(0) = "Valor informado"
                vOpcNode(42).Opcoes(1) = "0"
                vOpcNode(42).Default = CHAR_0

                'Ignorar os feriados informados no cadastro de sindicato, no cálculo de Férias Normais
                vOpcNode(43).NomeOpcao = "Exclusão de feriados em Férias Normais"
                vOpcNode(43).Mascara = "#"
                vOpcNode(43).Tipo = D_INTEGER
                vOpcNode(43).Tamanho = 1
                vOpcNode(43).Acesso = 1
                ' With 1 the holidays in the Cadastro de Sindicato adjust the vacation balance in
                ' normal vacation calculations. With 0 they are ignored there.
                vOpcNode(43).Comentario = "0-Não, 1-Sim (O padrão é 0-Não, ou seja, os feriados informados no Cadastro de Sindicato não são considerados"
                vOpcNode(43).Comentario = vOpcNode(43).Comentario & " para o cálculo de férias normais, "
                vOpcNode(43).Comentario = vOpcNode(43).Comentario & " já o assinalamento com 1-Sim considera os feriados informados no cadastro acima"
                vOpcNode(43).Comentario = vOpcNode(43).Comentario & " para fins de ajuste do saldo de férias em cálculo de férias normais."
                vOpcNode(43).Opcoes(0) = "Não"
                vOpcNode(43).Opcoes(1) = "Sim"
                vOpcNode(43).Default = CHAR_0

                'Ignorar os lançamentos em horas efetuados no movimento da folha original, no cálculo da folha complementar
                vOpcNode(44).NomeOpcao = "Folha Compl. ingora lançamentos em horas"
                vOpcNode(44).Mascara = "#"
                vOpcNode(44).Tipo = D_INTEGER
                vOpcNode(44).Tamanho = 1
                vOpcNode(44).Acesso = 1
                ' This entry and the next one are independent. Hour-based and value-based entries
                ' of the original sheet can each be ignored on their own, or both together.
                vOpcNode(44).Comentario = "0-Não, 1-Sim (O padrão é 0-Não, ou seja, o movimento da folha original efetuado em horas é considerado na folha complementar,"
                vOpcNode(44).Comentario = vOpcNode(44).Comentario & " já o assinalamento com 1-Sim desconsidera os lançamentos em horas efetuados no "
                vOpcNode(44).Comentario = vOpcNode(44).Comentario & " movimento da folha original."
                vOpcNode(44).Opcoes(0) = "Não"
                vOpcNode(44).Opcoes(1) = "Sim"
                vOpcNode(44).Default = CHAR_0

                'Ignorar os lançamentos em valor efetuados no movimento da folha original, no cálculo da folha complementar
                vOpcNode(45).NomeOpcao = "Folha Compl. ingnora lançamentos em valor"
                vOpcNode(45).Mascara = "#"
                vOpcNode(45).Tipo = D_INTEGER
                vOpcNode(45).Tamanho = 1
                vOpcNode(45).Acesso = 1
                ' The value-based counterpart of entry 44. With 1 value entries of the original
                ' sheet are left out of the complementary sheet.
                vOpcNode(45).Comentario = "0-Não, 1-Sim (O padrão é 0-Não, ou seja, o movimento da folha original efetuado em valor é considerado na folha complementar,"
                vOpcNode(45).Comentario = vOpcNode(45).Comentario & " já o assinalamento com 1-Sim desconsidera os lançamentos em valor efetuados no "
                vOpcNode(45).Comentario = vOpcNode(45).Comentario & " movimento da folha original."
                vOpcNode(45).Opcoes(0) = "Não"
                vOpcNode(45).Opcoes(1) = "Sim"
                vOpcNode(45).Default = CHAR_0

            Case 7 'Higiene e Segurança

                ' Higiene e Segurança fills entries 0 to 21. Most of its yes/no choices store 1
                ' for Sim and 2 for Não, unlike the 0-Não, 1-Sim of the other modules. Opcoes(0)
                ' is left unset on those entries, and a stored 0 is not one of their choices.
                VB6ArrayMethods.Redim6(vOpcNode, 0, 21)

                vOpcNode(0).NomeOpcao = "Utiliza Cadastro de Funções"
                vOpcNode(0).Mascara = "#"
                vOpcNode(0).Tipo = D_INTEGER
                vOpcNode(0).Tamanho = 1
                vOpcNode(0).Acesso = 1
                ' With 2, the Não label, the ASO and the PPP print only the cargo and its
                ' description, without the function.
                vOpcNode(0).Comentario = "1-Sim, 2-Não (Se assinalado com 2-Não, o ASO e o PPP não imprimem a função do"
                vOpcNode(0).Comentario = vOpcNode(0).Comentario & " colaborador, somente o cargo e sua descrição.)"
                vOpcNode(0).Opcoes(1) = "Sim"
                vOpcNode(0).Opcoes(2) = "Não"
                ' Default CHAR_1 selects Sim, so functions are printed unless changed.
                vOpcNode(0).Default = CHAR_1

                vOpcNode(1).NomeOpcao = "Data Especial para PPP"
                ' The mask takes 2 + 1 + 2 + 1 + 4 = 10 characters, day, month and four-digit
                ' year, which is why Tamanho is 10.
                vOpcNode(1).Mascara = "##/##/####"
                vOpcNode(1).Tipo = D_DATE
                vOpcNode(1).Tamanho = 10
                vOpcNode(1).Acesso = 1
                ' Worked from the help text: with a date entered, a history dated on that day is
                ' kept and one dated the day before is dropped from the PPP.
                vOpcNode(1).Comentario = "Se informada uma data nesta opção, o PPP é gerado considerando somente os históricos"
                vOpcNode(1).Comentario = vOpcNode(1).Comentario & " com data igual ou superior a data informada, desprezando os"
                vOpcNode(1).Comentario = vOpcNode(1).Comentario & " históricos de data inferior.)"
                ' Both Opcoes are empty strings, so this date entry has no "Valor informado"
                ' label.
                vOpcNode(1).Opcoes(0) = ""
                vOpcNode(1).Opcoes(1) = ""
                vOpcNode(1).Default = ""

                vOpcNode(2).NomeOpcao = "Exames Médicos no PPP"
                vOpcNode(2).Mascara = "#"
                vOpcNode(2).Tipo = D_INTEGER
                vOpcNode(2).Tamanho = 1
                vOpcNode(2).Acesso = 1
                ' With 2 the exam result indication is left out of the PPP. Entry 7 depends on
                ' this value.
                vOpcNode(2).Comentario = "1-Sim, 2-Não (Se assinalado com 2-Não, não é impressa a indicação de resultado "
                vOpcNode(2).Comentario = vOpcNode(2).Comentario & " do Exame no PPP.)"
                vOpcNode(2).Opcoes(1) = "Sim"
                vOpcNode(2).Opcoes(2) = "Não"
                vOpcNode(2).Default = CHAR_1

                vOpcNode(3).NomeOpcao = "Verificação dos EPI´s por Equipamento"
                vOpcNode(3).Mascara = "#"
                vOpcNode(3).Tipo = D_INTEGER
                vOpcNode(3).Tamanho = 1
                vOpcNode(3).Acesso = 1
                ' With 2 all equipment of one type counts as a single item for expiry checks. With
                ' 1 each piece is checked on its own.
                vOpcNode(3).Comentario = "1-Sim, 2-Não (Se assinalado com 2-Não, a verificação de vencimento é realizada "
                vOpcNode(3).Comentario = vOpcNode(3).Comentario & " conforme o tipo de equipamento, ou seja, todos os  "
                vOpcNode(3).Comentario = vOpcNode(3).Comentario & "equipamentos de mesmo tipo são considerados como sendo "
                vOpcNode(3).Comentario = vOpcNode(3).Comentario & " o mesmo para fins de verificação de vencimento, com "
                vOpcNode(3).Comentario = vOpcNode(3).Comentario & " 1-Sim, a verificação de cada equipamento é independente.)"
                vOpcNode(3).Opcoes(1) = "Sim"
                vOpcNode(3).Opcoes(2) = "Não"
                vOpcNode(3).Default = CHAR_1

                vOpcNode(4).NomeOpcao = "Controle dos EPI´s através do Mapa de EPI´s"
                vOpcNode(4).Mascara = "#"
                vOpcNode(4).Tipo = D_INTEGER
                vOpcNode(4).Tamanho = 1
                vOpcNode(4).Acesso = 1
                ' With 2 EPI control is based on the Mapa de Riscos and the equipment linked to
                ' each risk that has not been eliminated, instead of the Mapa de EPI's.
                vOpcNode(4).Comentario = "1-Sim, 2-Não (1-Sim é a situação padrão na qual o controle de distribuição e "
                vOpcNode(4).Comentario = vOpcNode(4).Comentario & " vencimento de EPI´S é realizado através do Mapa de EPI´s,  "
                vOpcNode(4).Comentario = vOpcNode(4).Comentario & "já o assinalamento com 2-Não faz com que o controle de EPI´s "
                vOpcNode(4).Comentario = vOpcNode(4).Comentario & " tome por base o próprio Mapa de Riscos que contém os "
                vOpcNode(4).Comentario = vOpcNode(4).Comentario & " equipamentos vinculados a cada risco, considerando "
                vOpcNode(4).Comentario = vOpcNode(4).Comentario & " somente riscos não eliminados.)"
                vOpcNode(4).Opcoes(1) = "Sim"
                vOpcNode(4).Opcoes(2) = "Não"
                vOpcNode(4).Default = CHAR_1

                vOpcNode(5).NomeOpcao = "Substituição integral do PPP em reexecuções"
                vOpcNode(5).Mascara = "#"
                vOpcNode(5).Tipo = D_INTEGER
                vOpcNode(5).Tamanho = 1
                vOpcNode(5).Acesso = 1
                ' With 2 records edited directly in the PPP survive a rerun. The help text lists
                ' the CAT, cargo, professional, exposure, exam and preparation histories as
                ' covered.
                vOpcNode(5).Comentario = "1-Sim, 2-Não (1-Sim é a situação padrão na qual cada geração de PPP substitui  "
                vOpcNode(5).Comentario = vOpcNode(5).Comentario & " integralmente a geração anterior quando a reexecução "
                vOpcNode(5).Comentario = vOpcNode(5).Comentario & " envolve um colaborador gerado em execução anterior,"
                vOpcNode(5).Comentario = vOpcNode(5).Comentario & " já o assinalamento com 2-Não faz com que registros editados "
                vOpcNode(5).Comentario = vOpcNode(5).Comentario & " diretamente no PPP sejam preservados, esta preservação "
                vOpcNode(5).Comentario = vOpcNode(5).Comentario & " abrange os históricos de CAT, Cargos, Histórico Profissional, "
                vOpcNode(5).Comentario = vOpcNode(5).Comentario & " Exposição, Exames e Elaboração.)"
                vOpcNode(5).Opcoes(1) = "Sim"
                vOpcNode(5).Opcoes(2) = "Não"
                vOpcNode(5).Default = CHAR_1

                vOpcNode(6).NomeOpcao = "Pareceres para Exames Médicos"
                vOpcNode(6).Mascara = ""
                vOpcNode(6).Tipo = D_STRING
                vOpcNode(6).Tamanho = 50
                vOpcNode(6).Acesso = 1
                ' The types must be entries of the PARECMED table. With no value every PARECMED
                ' entry is shown, per the help text.
                vOpcNode(6).Comentario = "Informe os tipos de pareceres médicos para os exames médicos. Os tipos informados devem"
                vOpcNode(6).Comentario = vOpcNode(6).Comentario & " corresponder a ocorrências da tabela característica PARECMED -"
                vOpcNode(6).Comentario = vOpcNode(6).Comentario & " Pareceres Médicos e Outros, caso o presente parâmetro não seja"
                vOpcNode(6).Comentario = vOpcNode(6).Comentario & " informado, todas as ocorrências da tabela PARECMED são exibido."
                vOpcNode(6).Comentario = vOpcNode(6).Comentario & " Esta informação deve ser efetuada como no exemplo a seguir:"
                ' Single-digit types with commas fit 25 in Tamanho 50, since 25 + 24 = 49.
                vOpcNode(6).Comentario = vOpcNode(6).Comentario & " Ex.: 1,2,3"
                vOpcNode(6).Opcoes(0) = "Valor informado"
                vOpcNode(6).Opcoes(1) = "0"
                vOpcNode(6).Default = ""

                vOpcNode(7).NomeOpcao = "Preenchimento PPP Item 17"
                vOpcNode(7).Mascara = "#"
                vOpcNode(7).Tipo = D_INTEGER
                vOpcNode(7).Tamanho = 1
                vOpcNode(7).Acesso = 1
                ' "Opção 3" counted from 1 is vOpcNode(2), Exames Médicos no PPP. The help text
                ' allows 2-Não here only when that entry is also 2-Não.
                vOpcNode(7).Comentario = "1-Sim, 2-Não (Este parâmetro somente pode ser assinalado com 2-Não, somente quando a opção 3-Exames Médicos no PPP"
                vOpcNode(7).Comentario = vOpcNode(7).Comentario & " estiver assinalada com 2-Não.)"
                vOpcNode(7).Opcoes(1) = "Sim"
                vOpcNode(7).Opcoes(2) = "Não"
                vOpcNode(7).Default = CHAR_1


                ' This entry and the four after it form one set of NR 06 and NR 09 questions. Each
                ' stores 1 for Sim or 2 for Não.
                vOpcNode(8).NomeOpcao = "Atend. Req.NR 06 e NR 09 - Medidas de Proteção"
                vOpcNode(8).Mascara = "#"
                vOpcNode(8).Tipo = D_INTEGER
                vOpcNode(8).Tamanho = 1
                vOpcNode(8).Acesso = 1
                vOpcNode(8).Comentario = "1-Sim, 2-Não (Foi tentada a implementação de medidas de proteção coletiva,"
                vOpcNode(8).Comentario = vOpcNode(8).Comentario & " de caráter administrativo ou de organização do trabalho,"
                vOpcNode(8).Comentario = vOpcNode(8).Comentario & " equipamentos de mesmo tipo são considerados como sendo "
                vOpcNode(8).Comentario = vOpcNode(8).Comentario & " optando-se pelo EPI por inviabilidade técnica, insuficiência ou "
                vOpcNode(8).Comentario = vOpcNode(8).Comentario & " interinidade, ou ainda em caráter complementar ou emergencial.)"
                vOpcNode(8).Opcoes(1) = "Sim"
                vOpcNode(8).Opcoes(2) = "Não"
                vOpcNode(8).Default = ""

                vOpcNode(9).NomeOpcao = "Atend. Req.NR 06 e NR 09 - Cond. Funcionamento"
                vOpcNode(9).Mascara = "#"
                vOpcNode(9).Tipo = D_INTEGER
                vOpcNode(9).Tamanho = 1
                vOpcNode(9).Acesso = 1
                ' Asks whether the working conditions and the uninterrupted use of the EPI over
                ' time were observed.
                vOpcNode(9).Comentario = "1-Sim, 2-Não (Foram observadas as condições de funcionamento e do uso"
                vOpcNode(9).Comentario = vOpcNode(9).Comentario & " ininterrupto do EPI ao longo do tempo, conforme especificação"
                vOpcNode(9).Comentario = vOpcNode(9).Comentario & " técnica do fabricante, ajustada às condições de campo.)"
                vOpcNode(9).Opcoes(1) = "Sim"
                vOpcNode(9).Opcoes(2) = "Não"
                vOpcNode(9).Default = ""

                vOpcNode(10).NomeOpcao = "Atend. Req.NR 06 e NR 09 - Prazo de Validade"
                vOpcNode(10).Mascara = "#"
                vOpcNode(10).Tipo = D_INTEGER
                vOpcNode(10).Tamanho = 1
                vOpcNode(10).Acesso = 1
                ' Asks whether the validity period under the Certificado de Aprovação was
                ' observed.
                vOpcNode(10).Comentario = "1-Sim, 2-Não (Foi observado o prazo de validade, conforme Certificado de Aprovação-CA do MTE.)"
                vOpcNode(10).Opcoes(1) = "Sim"
                vOpcNode(10).Opcoes(2) = "Não"
                vOpcNode(10).Default = ""

                vOpcNode(11).NomeOpcao = "Atend. Req.NR 06 e NR 09 - Periodicidade Troca"
                vOpcNode(11).Mascara = "#"
                vOpcNode(11).Tipo = D_INTEGER
                vOpcNode(11).Tamanho = 1
                vOpcNode(11).Acesso = 1
                ' Asks whether the replacement interval was observed and proven by a receipt
                ' signed by the user.
                vOpcNode(11).Comentario = "1-Sim, 2-Não (Foi observada a periodicidade de troca definida pelos programas"
                vOpcNode(11).Comentario = vOpcNode(11).Comentario & " ambientais, comprovada mediante recibo assinado pelo usuário em época própria.) "
                vOpcNode(11).Opcoes(1) = "Sim"
                vOpcNode(11).Opcoes(2) = "Não"
                vOpcNode(11).Default = ""

                vOpcNode(12).NomeOpcao = "Atend. Req.NR 06 e NR 09 - Higienização"
                vOpcNode(12).Mascara = "#"
                vOpcNode(12).Tipo = D_INTEGER
                vOpcNode(12).Tamanho = 1
                vOpcNode(12).Acesso = 1
                ' Last of the five NR 06 and NR 09 questions, on hygiene.
                vOpcNode(12).Comentario = "1-Sim, 2-Não (Foi observada a higienização.)"
                vOpcNode(12).Opcoes(1) = "Sim"
                vOpcNode(12).Opcoes(2) = "Não"
                vOpcNode(12).Default = ""

                vOpcNode(13).NomeOpcao = "Utilização Cad. de Unidades - Mapa de Riscos/EPI"
                vOpcNode(13).Mascara = "#"
                vOpcNode(13).Tipo = D_INTEGER
                vOpcNode(13).Tamanho = 1
                vOpcNode(13).Acesso = 1
                ' With 2 risk maps, exams and EPI are mapped directly on the Cadastro de Lotações,
                ' so no Cadastro de Unidades has to be built.
                vOpcNode(13).Comentario = "1-Sim, 2-Não (1-Sim é a situação padrão na qual os Mapas de Riscos, Exames, EPI entre outros"
                vOpcNode(13).Comentario = vOpcNode(13).Comentario & " são mapeados utilizando o Cadastro de Unidades, "
                vOpcNode(13).Comentario = vOpcNode(13).Comentario & " se assinalado com 2-Não, os mapas acima são mapeados diretamente"
                vOpcNode(13).Comentario = vOpcNode(13).Comentario & " no Cadastro de Lotações, evitando a necessidade da construção do"
                vOpcNode(13).Comentario = vOpcNode(13).Comentario & " Cadastro de Unidades.)"
                vOpcNode(13).Opcoes(1) = "Sim"
                vOpcNode(13).Opcoes(2) = "Não"
                vOpcNode(13).Default = CHAR_1

                vOpcNode(14).NomeOpcao = "Utilização Lotações Específicas - Mapa de Riscos"
                vOpcNode(14).Mascara = "#"
                vOpcNode(14).Tipo = D_INTEGER
                vOpcNode(14).Tamanho = 1
                vOpcNode(14).Acesso = 1
                ' With 2 higher-level lotação codes are used to propagate a risk down to the lower
                ' levels. With 1 each lotação code is already the lowest level.
                vOpcNode(14).Comentario = "1-Sim, 2-Não (1-Sim é a situação padrão na qual a codificação de lotação utilizada"
                vOpcNode(14).Comentario = vOpcNode(14).Comentario & " representa o último nível da estrutura hierarquica, ou seja,"
                vOpcNode(14).Comentario = vOpcNode(14).Comentario & " não é utilizada a prática do cadastro de códigos de lotação de"
                vOpcNode(14).Comentario = vOpcNode(14).Comentario & " hierarquia superior para a automática propagação do risco para"
                vOpcNode(14).Comentario = vOpcNode(14).Comentario & " as lotações de níveis inferior, se assinalado com 2-Não, indica que "
                vOpcNode(14).Comentario = vOpcNode(14).Comentario & " há a prática do uso de códigos de lotação de hierarquia superior"
                vOpcNode(14).Comentario = vOpcNode(14).Comentario & " para a propagação automática para as lotações de níveis inferior.)"
                vOpcNode(14).Opcoes(1) = "Sim"
                vOpcNode(14).Opcoes(2) = "Não"
                vOpcNode(14).Default = CHAR_1

                vOpcNode(15).NomeOpcao = "eSocial - Ignora Cargo no Código do Amb. Trabalho"
                vOpcNode(15).Mascara = "#"
                vOpcNode(15).Tipo = D_INTEGER
                vOpcNode(15).Tamanho = 1
                vOpcNode(15).Acesso = 1
                ' With 1 the cargo code is left out of the work-environment code sent to eSocial.
                ' With 2 it is included.
                vOpcNode(15).Comentario = "1-Sim, 2-Não (1-Sim é a situação padrão na qual o código do cargo é ignorado na composição"
                vOpcNode(15).Comentario = vOpcNode(15).Comentario & " do código do ambiente de trabalho do eSocial, "
                vOpcNode(15).Comentario = vOpcNode(15).Comentario & " se assinalado com 2-Não, o código do cargo entra na composição"
                vOpcNode(15).Comentario = vOpcNode(15).Comentario & " do código do ambiente de trabalho"
                vOpcNode(15).Comentario = vOpcNode(15).Comentario & " Cadastro de Unidades.)"
                vOpcNode(15).Opcoes(1) = "Sim"
                vOpcNode(15).Opcoes(2) = "Não"
                vOpcNode(15).Default = CHAR_1

                ' This entry and the next one form a start and end pair. They share the same help
                ' text, so only the label and the position tell them apart.
                vOpcNode(16).NomeOpcao = "Data Inicio, de bloqueio de Atestado Médico"
                vOpcNode(16).Mascara = "##/##/####"
                vOpcNode(16).Tipo = D_DATE
                vOpcNode(16).Tamanho = 10
                vOpcNode(16).Acesso = 1
                vOpcNode(16).Comentario = "Se informada uma data nesta opção, é gerado um bloqueio no Atestado Médico"
                vOpcNode(16).Comentario = vOpcNode(16).Comentario & " Durante o fechamento da Folha"
                vOpcNode(16).Opcoes(0) = ""
                vOpcNode(16).Opcoes(1) = ""
                vOpcNode(16).Default = ""

                vOpcNode(17).NomeOpcao = "Data Fim, de bloqueio de Atestado Médico"
                ' Same date mask and Tamanho 10 as the start date in entry 16.
                vOpcNode(17).Mascara = "##/##/####"
                vOpcNode(17).Tipo = D_DATE
                vOpcNode(17).Tamanho = 10
                vOpcNode(17).Acesso = 1
                vOpcNode(17).Comentario = "Se informada uma data nesta opção, é gerado um bloqueio no Atestado Médico"
                vOpcNode(17).Comentario = vOpcNode(17).Comentario & " Durante o fechamento da Folha"
                vOpcNode(17).Opcoes(0) = ""
                vOpcNode(17).Opcoes(1) = ""
                vOpcNode(17).Default = ""

                vOpcNode(18).NomeOpcao = "Utilização GHE - Mapa de Riscos"
                vOpcNode(18).Mascara = "#"
                vOpcNode(18).Tipo = D_INTEGER
                vOpcNode(18).Tamanho = 1
                vOpcNode(18).Acesso = 1
                ' With 1 the GHE code combines every selected lotação with every selected cargo.
                ' With 2 only cargos linked to the lotação, or lotações linked to the cargos, are
                ' used.
                vOpcNode(18).Comentario = "1-Sim, 2-Não (1-Sim é a situação padrão na qual o código GHE é composto pela composição de todas lotações"
                vOpcNode(18).Comentario = vOpcNode(18).Comentario & " selecionadas X todos os cargos selecionados,"
                vOpcNode(18).Comentario = vOpcNode(18).Comentario & " se assinalado com 2-Não, o código GHE é composto somente pelos cargos vinculados a lotação"
                vOpcNode(18).Comentario = vOpcNode(18).Comentario & " ou pelas lotações vinculadas aos cargos.)"
                vOpcNode(18).Opcoes(1) = "Sim"
                vOpcNode(18).Opcoes(2) = "Não"
                vOpcNode(18).Default = CHAR_1

                vOpcNode(19).NomeOpcao = "Antecedência para mensagem de Vencimento CA"
                vOpcNode(19).Mascara = ""
                vOpcNode(19).Tipo = D_INTEGER
                ' Two characters, so at most 99 days of lead for the CA expiry notice.
                vOpcNode(19).Tamanho = 2
                vOpcNode(19).Acesso = 1
                vOpcNode(19).Comentario = "Informe o número de dias de antecedência com o qual deve ser verificado e emitido"
                vOpcNode(19).Comentario = vOpcNode(19).Comentario & " o aviso de vencimento do Certificado de Aprovação (CA)."
                vOpcNode(19).Opcoes(0) = "Valor informado"
                vOpcNode(19).Opcoes(1) = "0"
                vOpcNode(19).Default = CHAR_0

                vOpcNode(20).NomeOpcao = "Mapa de Riscos/Exames - Cargos gerados"
                vOpcNode(20).Mascara = "#"
                vOpcNode(20).Tipo = D_INTEGER
                vOpcNode(20).Tamanho = 1
                vOpcNode(20).Acesso = 1
                ' Unlike the other 1-Sim, 2-Não entries of this module, the help text names 2-Não
                ' as the standard setting here.
                vOpcNode(20).Comentario = "1-Sim, 2-Não (2-Não é a situação padrão na qual é gerado para todos os cargos,"
                vOpcNode(20).Comentario = vOpcNode(20).Comentario & " se assinalado com 1-Sim, o mapa de riscos/exames é gerado somente pelos cargos vinculados a lotação)."
                vOpcNode(20).Opcoes(1) = "Sim"
                vOpcNode(20).Opcoes(2) = "Não"
                ' The only CHAR_2 default in this routine, in step with the 2-Não that the help
                ' text calls standard.
                vOpcNode(20).Default = CHAR_2

                vOpcNode(21).NomeOpcao = "Antecedência para mensagem de vcto de EPI"
                vOpcNode(21).Mascara = ""
                vOpcNode(21).Tipo = D_INTEGER
                ' Two characters, so at most 99 days of lead for individual EPI expiry notices.
                vOpcNode(21).Tamanho = 2
                vOpcNode(21).Acesso = 1
                vOpcNode(21).Comentario = "Informe o número de dias de antecedência com o qual deve ser verificado e emitido"
                vOpcNode(21).Comentario = vOpcNode(21).Comentario & " o aviso de vencimento dos EPIS individuais."
                vOpcNode(21).Opcoes(0) = "Valor informado"
                vOpcNode(21).Opcoes(1) = "0"
                vOpcNode(21).Default = CHAR_0

            Case 8 'Treinamento

                ' Treinamento fills entries 0 to 3, matching the upper bound given here.
                VB6ArrayMethods.Redim6(vOpcNode, 0, 3)

                vOpcNode(0).NomeOpcao = "Situação padrão do Evento"
                vOpcNode(0).Mascara = "#"
                vOpcNode(0).Tipo = D_INTEGER
                vOpcNode(0).Tamanho = 1
                vOpcNode(0).Acesso = 1
                ' Three choices, 0 to 2. The default, 0, selects Desabilitado.
                vOpcNode(0).Comentario = "0-Desabilitado, 1-Habilitado, 2-Concluído"
                vOpcNode(0).Opcoes(0) = "Desabilitado"
                vOpcNode(0).Opcoes(1) = "Habilitado"
                vOpcNode(0).Opcoes(2) = "Concluído"
                vOpcNode(0).Default = CHAR_0

                vOpcNode(1).NomeOpcao = "Curso organizado por Discip. ou Prog.(Padrão)"
                vOpcNode(1).Mascara = "#"
                vOpcNode(1).Tipo = D_INTEGER
                vOpcNode(1).Tamanho = 1
                vOpcNode(1).Acesso = 1
                ' Stored 1 organises courses by programme. Stored 0 organises them by discipline,
                ' which the label marks as Padrão.
                vOpcNode(1).Comentario = "0-por Disciplina, 1-por Programa"
                vOpcNode(1).Opcoes(0) = "por Disciplina"
                vOpcNode(1).Opcoes(1) = "por Programa"
                vOpcNode(1).Default = CHAR_0

                vOpcNode(2).NomeOpcao = "Antecedência para mensagem de vcto. Curso"
                vOpcNode(2).Mascara = ""
                vOpcNode(2).Tipo = D_INTEGER
                ' Two characters, so at most 99 days. The 30-day fallback fits within that.
                vOpcNode(2).Tamanho = 2
                vOpcNode(2).Acesso = 1
                vOpcNode(2).Comentario = "Informe o número de dias de antecedência com o qual deve ser verificado e emitido"
                vOpcNode(2).Comentario = vOpcNode(2).Comentario & " aviso de vencimento de cursos."
                vOpcNode(2).Comentario = vOpcNode(2).Comentario & " Caso não haja informação é assumido 30 dias como"
                vOpcNode(2).Comentario = vOpcNode(2).Comentario & " o prazo de verificação e aviso."
                vOpcNode(2).Opcoes(0) = "Valor informado"
                ' Opcoes(1) repeats the 30-day fallback that the help text says applies when
                ' nothing is entered.
                vOpcNode(2).Opcoes(1) = "30"
                vOpcNode(2).Default = CHAR_30

                vOpcNode(3).NomeOpcao = "Inscrição em curso/evento em andamento"
                vOpcNode(3).Mascara = "#"
                vOpcNode(3).Tipo = D_INTEGER
                vOpcNode(3).Tamanho = 1
                vOpcNode(3).Acesso = 1
                ' Stored 0 allows enrolling in an event whose start date has already passed, and 1
                ' blocks it. The values run opposite to a Sim/Não flag even though the label reads
                ' as a yes/no question.
                vOpcNode(3).Comentario = "Informe se é possível inscrever participante em evento cuja data de início seja anterior à data atual."
                vOpcNode(3).Comentario = vOpcNode(3).Comentario & " Informado 0 é possível fazer a inscrição acima, já com 1 a inscrição acima"
                vOpcNode(3).Comentario = vOpcNode(3).Comentario & " não é admitida. Por padrão é assumido a opção 0."
                vOpcNode(3).Opcoes(0) = "Permite Inscrição"
                vOpcNode(3).Opcoes(1) = "Não Permite"
                vOpcNode(3).Default = CHAR_0

            Case 9 'Proteções

                ' Proteções fills entries 0 to 29, matching the upper bound given here.
                VB6ArrayMethods.Redim6(vOpcNode, 0, 29)

                'procura por todos os niveis de proteção
                'a partir daqui são verificadas as opções de ferramentas

                'trilha de auditoria
                vOpcNode(0).NomeOpcao = "Trilha de Auditoria"
                vOpcNode(0).Mascara = "#"
                vOpcNode(0).Tipo = D_INTEGER
                vOpcNode(0).Tamanho = 1
                ' Acesso is 0 on the access-control settings of this module. Entries 14 to 18, 20
                ' to 25 and 29 use 1 instead.
                vOpcNode(0).Acesso = 0
                ' No help text is given. Only the Desligada and Ligada labels describe this entry.
                vOpcNode(0).Comentario = ""
                vOpcNode(0).Opcoes(0) = "Desligada"
                vOpcNode(0).Opcoes(1) = "Ligada"
                ' Default CHAR_1 lines up with Ligada at index 1, so the audit trail starts
                ' switched on.
                vOpcNode(0).Default = CHAR_1

                'tamanho minimo da senha
                vOpcNode(1).NomeOpcao = "Tamanho mínimo da senha"
                vOpcNode(1).Mascara = "##"
                vOpcNode(1).Tipo = D_INTEGER
                vOpcNode(1).Tamanho = 2
                vOpcNode(1).Acesso = 0
                ' Two digits cover the stated range of 6 to 10. The default 6 is also listed as
                ' Opcoes(0).
                vOpcNode(1).Comentario = "Entre 6 e 10 caracteres, o padrão são 6 caracteres."
                vOpcNode(1).Opcoes(0) = "6"
                ' Opcoes(1) is left empty. Only the default of 6 is listed as a value.
                vOpcNode(1).Opcoes(1) = ""
                vOpcNode(1).Default = "6"

                'Histórico de senhas
                vOpcNode(2).NomeOpcao = "Mantém últimas N senhas"
                vOpcNode(2).Mascara = "##"
                vOpcNode(2).Tipo = D_INTEGER
                vOpcNode(2).Tamanho = 2
                vOpcNode(2).Acesso = 0
                ' Zero and 99 are special values. 0 turns the password history off and 99 keeps it
                ' with no limit, so only 1 to 98 are taken as counts of passwords.
                vOpcNode(2).Comentario = "Valor entre 0 e 99, '0' desativa o histórico de senhas, '99' mantém"
                vOpcNode(2).Comentario = vOpcNode(2).Comentario & " o controle indefinidamente."
                ' Opcoes(0) lists "0", the value that switches the history off, as the only named
                ' value.
                vOpcNode(2).Opcoes(0) = "0"
                vOpcNode(2).Opcoes(1) = ""
                vOpcNode(2).Default = CHAR_0

                'usuário de controle
                vOpcNode(3).NomeOpcao = "Usuário de Controle"
                vOpcNode(3).Mascara = "#"
                vOpcNode(3).Tipo = D_INTEGER
                vOpcNode(3).Tamanho = 1
                vOpcNode(3).Acesso = 0
                ' With 1 only the control user reaches the Dicionário de Dados, and the
                ' Gerenciador is limited to the SysAdmin and that user.
                vOpcNode(3).Comentario = "0-Desativado, 1-Ativado (Usuário de controle é um tipo de usuário intermediário entre"
                vOpcNode(3).Comentario = vOpcNode(3).Comentario & " o SysAdmin e o usuário de sistema, quando este está ativo, somente ele"
                vOpcNode(3).Comentario = vOpcNode(3).Comentario & " acessa o Dicionário de Dados, o Gerenciador passa a ser acessado somente"
                vOpcNode(3).Comentario = vOpcNode(3).Comentario & " pelo SysAdmin e o usuário de contole)."
                vOpcNode(3).Opcoes(0) = "Desativado"
                vOpcNode(3).Opcoes(1) = "Ativado"
                vOpcNode(3).Default = CHAR_0

                vOpcNode(4).NomeOpcao = "Controle do Nro. de Tentativas de Acesso"
                vOpcNode(4).Mascara = "##"
                vOpcNode(4).Tipo = D_INTEGER
                vOpcNode(4).Tamanho = 2
                vOpcNode(4).Acesso = 0
                ' Zero does not mean zero attempts. Per the help text it keeps the standard limit
                ' of 3 tries before the user is blocked.
                vOpcNode(4).Comentario = "Valor entre 0 e 99, '0' mantém o controle padrão, ou seja, 3 tentativas"
                vOpcNode(4).Comentario = vOpcNode(4).Comentario & " são permitidas antes do usuário ser bloqueado."
                vOpcNode(4).Opcoes(0) = "0"
                vOpcNode(4).Opcoes(1) = ""
                vOpcNode(4).Default = CHAR_0

                vOpcNode(5).NomeOpcao = "Controle do Nro. de Acessos Simultâneos"
                vOpcNode(5).Mascara = "##"
                vOpcNode(5).Tipo = D_INTEGER
                vOpcNode(5).Tamanho = 2
                vOpcNode(5).Acesso = 0
                ' With 0 no check is made. A value from 1 to 99 limits simultaneous sessions on
                ' other workstations, per the help text.
                vOpcNode(5).Comentario = "Valor entre 0 e 99, '0' não efetua controle de acessos simultâneos a outras estações de trabalho."
                vOpcNode(5).Opcoes(0) = "0"
                vOpcNode(5).Opcoes(1) = ""
                vOpcNode(5).Default = CHAR_0

                vOpcNode(6).NomeOpcao = "Controle do Tempo Máximo de Inatividade"
                vOpcNode(6).Mascara = "##"
                vOpcNode(6).Tipo = D_INTEGER
                vOpcNode(6).Tamanho = 2
                vOpcNode(6).Acesso = 0
                ' The value is in minutes, so the two-digit field allows at most 99 minutes of
                ' inactivity. Zero turns the check off.
                vOpcNode(6).Comentario = "Valor entre 0 e 99, '0' não efetua controle do tempo máximo de inatividade,"
                vOpcNode(6).Comentario = vOpcNode(6).Comentario & " se especificado, deve ser em minutos, caso a estação fique sem"
                vOpcNode(6).Comentario = vOpcNode(6).Comentario & " atividade por mais tempo que o determinado, o módulo é bloqueado e"
                vOpcNode(6).Comentario = vOpcNode(6).Comentario & " o usuário deverá redigitar a senha para liberar o módulo."
                vOpcNode(6).Opcoes(0) = "0"
                vOpcNode(6).Opcoes(1) = ""
                vOpcNode(6).Default = CHAR_0

                vOpcNode(7).NomeOpcao = "Controle do Tempo Máximo sem Acesso"
                vOpcNode(7).Mascara = "##"
                vOpcNode(7).Tipo = D_INTEGER
                vOpcNode(7).Tamanho = 2
                vOpcNode(7).Acesso = 0
                vOpcNode(7).Comentario = "Valor entre 0 e 99, '0' não efetua controle do tempo máximo sem acesso ao Humanus,"
                ' The value is in days, so the two-digit field allows at most 99 days without
                ' access. Zero turns the check off.
                vOpcNode(7).Comentario = vOpcNode(7).Comentario & " se especificado, deve ser em dias, caso o usuário não acesse"
                vOpcNode(7).Comentario = vOpcNode(7).Comentario & " o sistema por mais tempo que o determinado, o usuário"
                vOpcNode(7).Comentario = vOpcNode(7).Comentario & " é bloqueado, necessitando da intervenção dos administradores do sistema."
                vOpcNode(7).Opcoes(0) = "0"
                vOpcNode(7).Opcoes(1) = ""
                vOpcNode(7).Default = CHAR_0

                'complexidade da senha
                vOpcNode(8).NomeOpcao = "Complexidade da Senha"
                vOpcNode(8).Mascara = "#"
                vOpcNode(8).Tipo = D_INTEGER
                vOpcNode(8).Tamanho = 1
                vOpcNode(8).Acesso = 0
                vOpcNode(8).Comentario = "0-Desativado, 1-Ativado (A ativação da complexidade da senha faz com que seja exigido na sua"
                vOpcNode(8).Comentario = vOpcNode(8).Comentario & " composição, pelo menos uma letra maiúscula, uma letra minúscula, um número"
                ' Worked from the help text: with this on, "Abcdef1!" passes, while "abcdef1!"
                ' fails for lack of an uppercase letter.
                vOpcNode(8).Comentario = vOpcNode(8).Comentario & " e pelo menos um dos seguintes caracteres especiais: !@#$%&*\/:;.,=+-^~|"
                vOpcNode(8).Opcoes(0) = "Desativado"
                vOpcNode(8).Opcoes(1) = "Ativado"
                vOpcNode(8).Default = CHAR_0

                'mostrar o último acesso
                vOpcNode(9).NomeOpcao = "Registro do Último Acesso"
                vOpcNode(9).Mascara = "#"
                vOpcNode(9).Tipo = D_INTEGER
                vOpcNode(9).Tamanho = 1
                vOpcNode(9).Acesso = 0
                ' With 1 the user is shown the date, time and workstation of the last access and
                ' the number of invalid attempts at login.
                vOpcNode(9).Comentario = "0-Desativado, 1-Ativado (A ativação do registro do último acesso faz com que seja apresentado ao"
                vOpcNode(9).Comentario = vOpcNode(9).Comentario & " usuário quando este se logar, informações como data, hora, estação do"
                vOpcNode(9).Comentario = vOpcNode(9).Comentario & " último acesso efetuado, bem como o número de tentativas inválidas havidas)."
                vOpcNode(9).Opcoes(0) = "Desativado"
                vOpcNode(9).Opcoes(1) = "Ativado"
                vOpcNode(9).Default = CHAR_0

                'Restrição de Horário para Acesso
                vOpcNode(10).NomeOpcao = "Restrição de Horário de Acesso"
                vOpcNode(10).Mascara = "#"
                vOpcNode(10).Tipo = D_INTEGER
                vOpcNode(10).Tamanho = 1
                vOpcNode(10).Acesso = 0
                ' With 1 users cannot log in during the restricted hours set for their profile.
                vOpcNode(10).Comentario = "0-Desativado, 1-Ativado (A ativação da restrição de horário de acesso evita que usuários acessem"
                vOpcNode(10).Comentario = vOpcNode(10).Comentario & " o Humanus dentro do horário de restrição estabelecido para o perfil)."
                vOpcNode(10).Opcoes(0) = "Desativado"
                vOpcNode(10).Opcoes(1) = "Ativado"
                vOpcNode(10).Default = CHAR_0

                'ambiente Terminal Services
                vOpcNode(11).NomeOpcao = "Ambiente Terminal Services"
                vOpcNode(11).Mascara = "#"
                vOpcNode(11).Tipo = D_INTEGER
                vOpcNode(11).Tamanho = 1
                vOpcNode(11).Acesso = 0
                ' Stored 1 declares a Terminal Services environment. Stored 0 is the plain network
                ' setup, which the help text calls standard.
                vOpcNode(11).Comentario = "0-Não, 1-Sim (Indica se o Humanus está sendo utilizado dentro ambiente de Terminal Services,"
                vOpcNode(11).Comentario = vOpcNode(11).Comentario & " o padrão é '0-Não' que representa a solução padrão de rede, para ativar"
                vOpcNode(11).Comentario = vOpcNode(11).Comentario & " o ambiente Terminal Services esta opção deve ser assinalada com '1-Sim'). "
                vOpcNode(11).Opcoes(0) = "Não"
                vOpcNode(11).Opcoes(1) = "Sim"
                vOpcNode(11).Default = CHAR_0

                'Acesso com Active Directory
                vOpcNode(12).NomeOpcao = "Ambiente com Active Directory"
                vOpcNode(12).Mascara = "#"
                vOpcNode(12).Tipo = D_INTEGER
                vOpcNode(12).Tamanho = 1
                vOpcNode(12).Acesso = 0
                ' With 1 a user whose Windows login is recorded as their personal identification
                ' can sign in from that login.
                vOpcNode(12).Comentario = "0-Desativado, 1-Ativado (A ativação do Active Directory, permite que o usuário se logue a partir"
                vOpcNode(12).Comentario = vOpcNode(12).Comentario & " do login no Windows, se o mesmo estiver cadastrado como sua"
                vOpcNode(12).Comentario = vOpcNode(12).Comentario & " Identificação Pessoal)."
                vOpcNode(12).Opcoes(0) = "Desativado"
                vOpcNode(12).Opcoes(1) = "Ativado"
                vOpcNode(12).Default = CHAR_0

                '13 Integração SAP Business One
                vOpcNode(13).NomeOpcao = "Integra SAP Business One?"
                vOpcNode(13).Mascara = "#"
                vOpcNode(13).Tipo = D_INTEGER
                vOpcNode(13).Tamanho = 1
                vOpcNode(13).Acesso = 0
                ' Plain on or off, with no help beyond the value list.
                vOpcNode(13).Comentario = "0-Desativado, 1-Ativado"
                vOpcNode(13).Opcoes(0) = "Desativado"
                vOpcNode(13).Opcoes(1) = "Ativado"
                vOpcNode(13).Default = CHAR_0

                vOpcNode(14).NomeOpcao = "Valor Limite para Aumento Salarial"
                vOpcNode(14).Mascara = ""
                vOpcNode(14).Tipo = D_CURRENCY
                ' Tamanho 15 leaves room for far larger n,nn amounts than the six characters of
                ' the Salário hourly cap.
                vOpcNode(14).Tamanho = 15
                vOpcNode(14).Acesso = 1
                ' The limit applies to the difference between the new and previous salary. Worked:
                ' with 500,00, a raise from 3000,00 to 3600,00 is a difference of 600,00, which
                ' exceeds the limit and triggers the alerts.
                vOpcNode(14).Comentario = "Valor limite de aumento salarial (diferença entre salário novo e "
                vOpcNode(14).Comentario = vOpcNode(14).Comentario & "anterior), acima do qual são emitidos "
                vOpcNode(14).Comentario = vOpcNode(14).Comentario & "avisos e alertas, "
                vOpcNode(14).Comentario = vOpcNode(14).Comentario & "valor informado no formato (n,nn)."
                vOpcNode(14).Opcoes(0) = "Valor informado"
                vOpcNode(14).Opcoes(1) = "0"
                vOpcNode(14).Default = CHAR_0

                'Rubricas alvo de movimento no prazo fixadas pela PF
                vOpcNode(15).NomeOpcao = "Rubricas Controladas para Avisos e Alertas"
                vOpcNode(15).Mascara = ""
                vOpcNode(15).Tipo = D_STRING
                vOpcNode(15).Tamanho = 50
                vOpcNode(15).Acesso = 1
                ' Lists the rubric codes whose movement entries raise warnings and alerts.
                vOpcNode(15).Comentario = "Informe as rubricas alvo para controle de informação no movimento. Informe as rubricas que houverem."
                vOpcNode(15).Comentario = vOpcNode(15).Comentario & " Esta informação deve ser efetuado como no exemplo a seguir:"
                ' Three-digit rubric codes with commas fit 12 in Tamanho 50, since 12 × 3 + 11 =
                ' 47, while a 13th needs 51.
                vOpcNode(15).Comentario = vOpcNode(15).Comentario & " Ex.: 150,151"
                vOpcNode(15).Opcoes(0) = "Valor informado"
                vOpcNode(15).Opcoes(1) = "0"
                vOpcNode(15).Default = ""

                'código das folhas que devem ser controladas para saber a quantidade de rubricas informadas e os valores das mesmas
                vOpcNode(16).NomeOpcao = "Folhas Controladas para Avisos e Alertas"
                vOpcNode(16).Mascara = ""
                vOpcNode(16).Tipo = D_STRING
                vOpcNode(16).Tamanho = 50
                vOpcNode(16).Acesso = 1
                ' Lists the sheet types whose movement is watched for these alerts. It works
                ' together with the rubrics of entry 15.
                vOpcNode(16).Comentario = "Informe os tipos de folha alvo para controle de informação no movimento. Informe as folhas "
                vOpcNode(16).Comentario = vOpcNode(16).Comentario & " para as quais deve ser efetuado o controle. Esta informação deve ser efetuado como no exemplo a seguir:"
                ' With four-digit sheet codes separated by ", ", each code after the first takes 6
                ' characters. Fifty characters therefore hold 8 codes (4 + 7 × 6 = 46), and a
                ' ninth would need 52.
                vOpcNode(16).Comentario = vOpcNode(16).Comentario & " Ex.: 0111, 0120"
                vOpcNode(16).Opcoes(0) = "Valor informado"
                vOpcNode(16).Opcoes(1) = ""
                vOpcNode(16).Default = ""

                'número limite de dias mínimos para programar ferias nos 36 dias finais
                vOpcNode(17).NomeOpcao = "Limite de Dias para Programação de Férias"
                vOpcNode(17).Mascara = ""
                vOpcNode(17).Tipo = D_INTEGER
                ' Three characters allow limits up to 999 days.
                vOpcNode(17).Tamanho = 3
                vOpcNode(17).Acesso = 1
                ' Worked from the help text: with 10, a vacation programmed to start in 7 days
                ' triggers alerts, while one starting in 15 days does not.
                vOpcNode(17).Comentario = "Informe o número de dias inferior ao qual são emitidos avisos e alertas caso o início da fruição de"
                vOpcNode(17).Comentario = vOpcNode(17).Comentario & " férias programadas ocorrer a um número de dias inferior ao informado neste parâmetro."
                vOpcNode(17).Opcoes(0) = "Valor informado"
                vOpcNode(17).Opcoes(1) = "0"
                vOpcNode(17).Default = CHAR_0

                'Usuário Executor das Alertas
                vOpcNode(18).NomeOpcao = "Código do Usuário Destinatário dos Alertas"
                vOpcNode(18).Mascara = ""
                vOpcNode(18).Tipo = D_STRING
                vOpcNode(18).Tamanho = 50
                vOpcNode(18).Acesso = 1
                ' The code must match a registered user. That user receives the alerts and e-mails
                ' for salary, bank data, worker deletion, sheet reopening, user creation, specific
                ' rubrics and near vacations.
                vOpcNode(18).Comentario = "Informe o código do usuário operador (informado no cadastro de usuários),"
                vOpcNode(18).Comentario = vOpcNode(18).Comentario & " destinatário dos alertas e e-mails relacionados aos controles"
                vOpcNode(18).Comentario = vOpcNode(18).Comentario & " de alterações salariais, inf. bancárias, exclusão de trabalhador,"
                vOpcNode(18).Comentario = vOpcNode(18).Comentario & " reabertura de folhas, criação de usuários, informação de rubricas específicas,"
                vOpcNode(18).Comentario = vOpcNode(18).Comentario & " e programação de férias para fruição próxima."
                vOpcNode(18).Opcoes(0) = "Valor informado"
                vOpcNode(18).Opcoes(1) = ""
                vOpcNode(18).Default = ""

                'Dados Cadastrais na Trilha de Auditoria
                vOpcNode(19).NomeOpcao = "Dados Cadastrais na Trilha de Auditoria"
                vOpcNode(19).Mascara = "#"
                vOpcNode(19).Tipo = D_INTEGER
                vOpcNode(19).Tamanho = 1
                vOpcNode(19).Acesso = 0
                ' This help text has no value prefix. The Não/Sim labels and the CHAR_1 default
                ' give its choices, so personnel data changes are logged by default.
                vOpcNode(19).Comentario = "Registra na trilha de auditoria uma série de informações do Cadastro de Pessoal sempre que ocorre"
                vOpcNode(19).Comentario = vOpcNode(19).Comentario & " alguma alteração, entre eles: Nome, Sexo, Dt.Nascimento, Local Nascimento, Estado Nascimento, "
                vOpcNode(19).Comentario = vOpcNode(19).Comentario & " Estado Civil, Nacionalidade, Grau de Instrução, Doc.Identidade, CPF, Email,"
                vOpcNode(19).Comentario = vOpcNode(19).Comentario & " Nome Reduzido, Nome Pai, Nome Mãe, Logradouro, Nro. Logr., Complemento,"
                vOpcNode(19).Comentario = vOpcNode(19).Comentario & " Nro. Registro, Tipo Contrato, GPS, Dt.Admissão, "
                vOpcNode(19).Comentario = vOpcNode(19).Comentario & " Cod.Lotação, Cod.Horário, Última Situação, Dt. Rescisão, Motivo Saída,"
                vOpcNode(19).Comentario = vOpcNode(19).Comentario & " Causa Rescisão, Categ. Sefip, Categ.eSocial, Mão de Obra, Per.Aquisitivo,"
                ' End of the list of logged fields. A field not listed here is not named by the
                ' help text as audited.
                vOpcNode(19).Comentario = vOpcNode(19).Comentario & " Banco de Pagamento, Conta Corrente."
                vOpcNode(19).Opcoes(0) = "Não"
                vOpcNode(19).Opcoes(1) = "Sim"
                vOpcNode(19).Default = CHAR_1

                'integração Mega ADO
                vOpcNode(20).NomeOpcao = "Integração Mega ADO"
                vOpcNode(20).Mascara = "#"
                vOpcNode(20).Tipo = D_INTEGER
                vOpcNode(20).Tamanho = 1
                vOpcNode(20).Acesso = 1
                ' Plain on or off. Entry 21 holds the table owner used when this is on.
                vOpcNode(20).Comentario = "0-Desativado, 1-Ativado"
                vOpcNode(20).Opcoes(0) = "Desativado"
                vOpcNode(20).Opcoes(1) = "Ativado"
                vOpcNode(20).Default = CHAR_0

                'Owner das tabelas
                vOpcNode(21).NomeOpcao = "Integração Mega ADO - Owner"
                vOpcNode(21).Mascara = ""
                vOpcNode(21).Tipo = D_STRING
                vOpcNode(21).Tamanho = 20
                vOpcNode(21).Acesso = 1
                ' The trailing period counts toward Tamanho 20. An owner name of 19 characters
                ' plus "." fills the field.
                vOpcNode(21).Comentario = "Informe o nome do Owner das tabelas. Sempre depois do nome coloque o caracter de ponto final '.'"
                vOpcNode(21).Opcoes(0) = "Conteúdo informado"
                vOpcNode(21).Opcoes(1) = ""
                vOpcNode(21).Default = ""

                'integração Mega RH
                vOpcNode(22).NomeOpcao = "Integração Mega RH"
                vOpcNode(22).Mascara = "#"
                vOpcNode(22).Tipo = D_INTEGER
                vOpcNode(22).Tamanho = 1
                vOpcNode(22).Acesso = 1
                vOpcNode(22).Comentario = "0-Desativado, 1-Ativado"
                vOpcNode(22).Opcoes(0) = "Desativado"
                vOpcNode(22).Opcoes(1) = "Ativado"
                vOpcNode(22).Default = CHAR_0

                'Owner das tabelas
                vOpcNode(23).NomeOpcao = "Integração Mega RH - Owner"
                vOpcNode(23).Mascara = ""
                vOpcNode(23).Tipo = D_STRING
                vOpcNode(23).Tamanho = 20
                vOpcNode(23).Acesso = 1
                ' Same trailing-period rule and 20-character limit as entry 21, applied to the
                ' owner of entry 22.
                vOpcNode(23).Comentario = "Informe o nome do Owner das tabelas. Sempre depois do nome coloque o caracter de ponto final '.'"
                vOpcNode(23).Opcoes(0) = "Conteúdo informado"
                vOpcNode(23).Opcoes(1) = ""
                vOpcNode(23).Default = ""

                'Avaliação 360
                vOpcNode(24).NomeOpcao = "Avaliação 360"
                vOpcNode(24).Mascara = "#"
                vOpcNode(24).Tipo = D_INTEGER
                vOpcNode(24).Tamanho = 1
                vOpcNode(24).Acesso = 1
                ' Plain on or off, with no help beyond the value list.
                vOpcNode(24).Comentario = "0-Desativado, 1-Ativado"
                vOpcNode(24).Opcoes(0) = "Desativado"
                vOpcNode(24).Opcoes(1) = "Ativado"
                vOpcNode(24).Default = CHAR_0

                'Usuário destinatário das Alertas do Mapa de Riscos
                vOpcNode(25).NomeOpcao = "Usuário Destinatário dos Alertas do Mapa de Riscos"
                vOpcNode(25).Mascara = ""
                vOpcNode(25).Tipo = D_STRING
                vOpcNode(25).Tamanho = 50
                vOpcNode(25).Acesso = 1
                ' The code must match a registered user. That user gets e-mails when entries are
                ' added to the Mapa de Riscos.
                vOpcNode(25).Comentario = "Informe o código do usuário operador (informado no cadastro de usuários),"
                vOpcNode(25).Comentario = vOpcNode(25).Comentario & " destinatário dos alertas via e-mail das inclusões"
                vOpcNode(25).Comentario = vOpcNode(25).Comentario & " no Mapa de Riscos."
                vOpcNode(25).Opcoes(0) = "Valor informado"
                vOpcNode(25).Opcoes(1) = ""
                vOpcNode(25).Default = ""

                'Utiliza RemoteApp
                vOpcNode(26).NomeOpcao = "Usa RemoteApp"
                vOpcNode(26).Mascara = "#"
                vOpcNode(26).Tipo = D_INTEGER
                vOpcNode(26).Tamanho = 1
                vOpcNode(26).Acesso = 0
                ' With 1 the system may choose approaches suited to a RemoteApp session, per the
                ' help text.
                vOpcNode(26).Comentario = "0-Desativado, 1-Ativado (A ativação desta opção serve para que o sistema Humanus possa escolher as melhores"
                vOpcNode(26).Comentario = vOpcNode(26).Comentario & " abordagens no uso das rotinas, proporcionando uma melhor experiência para o usuário."
                vOpcNode(26).Opcoes(0) = "Desativado"
                vOpcNode(26).Opcoes(1) = "Ativado"
                vOpcNode(26).Default = CHAR_0

                'Atualizações automáticas
                vOpcNode(27).NomeOpcao = "Atualizações automáticas"
                vOpcNode(27).Mascara = "#"
                vOpcNode(27).Tipo = D_INTEGER
                vOpcNode(27).Tamanho = 1
                vOpcNode(27).Acesso = 0
                ' With 1 a user marked as updater in the user register receives notices of
                ' available updates.
                vOpcNode(27).Comentario = "0-Desativado, 1-Ativado (A ativação das Atualizações automáticas permite que o usuário logado, se"
                vOpcNode(27).Comentario = vOpcNode(27).Comentario & " estiver marcado como 'Atualizador' em seu cadastro de usuários, possa receber as notificações"
                vOpcNode(27).Comentario = vOpcNode(27).Comentario & " sobre novas atualizações disponíveis do sistema Humanus, utilizando a ferramenta para atualização)."
                vOpcNode(27).Opcoes(0) = "Desativado"
                vOpcNode(27).Opcoes(1) = "Ativado"
                vOpcNode(27).Default = CHAR_0

                'Reenvio de e-mail de notificação de pendências do Portal
                vOpcNode(28).NomeOpcao = "Portal: Envio de e-mail periódico das pendências"
                vOpcNode(28).Mascara = "#"
                vOpcNode(28).Tipo = D_INTEGER
                vOpcNode(28).Tamanho = 1
                vOpcNode(28).Acesso = 0
                ' With 1 pending portal approvals are checked daily, and the e-mail to the
                ' approver is resent.
                vOpcNode(28).Comentario = "0-Desativado, 1-Ativado (A ativação do envio de e-mail periódico das pendências do portal permite que sistema"
                vOpcNode(28).Comentario = vOpcNode(28).Comentario & " verifique as pendências de aprovação diariamente, reenviando o e-mail para alertar o aprovador da pendência)."
                vOpcNode(28).Opcoes(0) = "Desativado"
                vOpcNode(28).Opcoes(1) = "Ativado"
                vOpcNode(28).Default = CHAR_0

                'Bloqueio da opção 'Proteções'
                vOpcNode(29).NomeOpcao = "Desabilitado"
                vOpcNode(29).Mascara = "#"
                vOpcNode(29).Tipo = D_INTEGER
                vOpcNode(29).Tamanho = 1
                vOpcNode(29).Acesso = 1
                ' Plain on or off, with the same labels as the other switches of this module.
                vOpcNode(29).Comentario = "0-Desativado, 1-Ativado"
                vOpcNode(29).Opcoes(0) = "Desativado"
                vOpcNode(29).Opcoes(1) = "Ativado"
                vOpcNode(29).Default = CHAR_0

            ' Cadastro Geral sets bounds 0 to 0 and fills no field. Callers therefore get a single
            ' blank entry rather than the cleared array that unlisted modules get.
            Case 12 'Cadastro de Geral

                VB6ArrayMethods.Redim6(vOpcNode, 0, 0)

            Case 17 'Outros Cadastros

                ' Outros Cadastros fills entries 0 to 6, matching the upper bound given here.
                VB6ArrayMethods.Redim6(vOpcNode, 0, 6)

                vOpcNode(0).NomeOpcao = "Percentual de Juros para Processos Trabalhista"
                vOpcNode(0).Mascara = ""
                vOpcNode(0).Tipo = D_CURRENCY
                ' Tamanho 6 fits percentages such as 2,5 or 100,00, the latter using all six
                ' characters.
                vOpcNode(0).Tamanho = 6
                vOpcNode(0).Acesso = 1
                ' A percentage is entered as the percent figure with a comma decimal. 2,5% is
                ' typed as 2,5, not as 0,025, within Tamanho 6.
                vOpcNode(0).Comentario = "Informe neste campo o percentual de juros a ser aplicado sobre o campo"
                vOpcNode(0).Comentario = vOpcNode(0).Comentario & " Valor Estimado Pedidos, para um percentual de"
                vOpcNode(0).Comentario = vOpcNode(0).Comentario & " 2,5%(por cento) por exemplo, deve ser informado 2,5."
                vOpcNode(0).Opcoes(0) = "Valor informado"
                vOpcNode(0).Opcoes(1) = "0"
                vOpcNode(0).Default = CHAR_0

                vOpcNode(1).NomeOpcao = "Dias de antecedência para vencimendo dos prazos dos processos"
                vOpcNode(1).Mascara = ""
                vOpcNode(1).Tipo = D_INTEGER
                ' Two characters, so at most 99 days before a process deadline.
                vOpcNode(1).Tamanho = 2
                vOpcNode(1).Acesso = 1
                vOpcNode(1).Comentario = "Informe o número de dias de antecedência com o qual deve ser verificado o vencimento."
                vOpcNode(1).Comentario = vOpcNode(1).Comentario
                vOpcNode(1).Opcoes(0) = "Valor informado"
                vOpcNode(1).Opcoes(1) = "0"
                vOpcNode(1).Default = CHAR_0

                vOpcNode(2).NomeOpcao = "Dias de antecedência para vencto. das audiências"
                vOpcNode(2).Mascara = ""
                vOpcNode(2).Tipo = D_INTEGER
                ' Two characters, so at most 99 days before a hearing.
                vOpcNode(2).Tamanho = 2
                vOpcNode(2).Acesso = 1
                vOpcNode(2).Comentario = "Informe o número de dias de antecedência com o qual deve ser verificado o vencimento."
                vOpcNode(2).Comentario = vOpcNode(2).Comentario
                vOpcNode(2).Opcoes(0) = "Valor informado"
                vOpcNode(2).Opcoes(1) = "0"
                vOpcNode(2).Default = CHAR_0

                vOpcNode(3).NomeOpcao = "E-mail do responsável das audiências"
                vOpcNode(3).Mascara = ""
                vOpcNode(3).Tipo = D_STRING
                ' Tamanho 60, wider than the 50 of most text entries here, to hold e-mail
                ' addresses.
                vOpcNode(3).Tamanho = 60
                vOpcNode(3).Acesso = 1
                vOpcNode(3).Comentario = "Informe e-mail do preposto responsável pelas audiências."
                vOpcNode(3).Comentario = vOpcNode(3).Comentario & " Caso seja necessário informar mais endereços de e-mail "
                ' Several addresses must be separated by ";" and the line must end with one. All
                ' of it must fit in Tamanho 60, and entries 4 to 6 give room for further
                ' addresses.
                vOpcNode(3).Comentario = vOpcNode(3).Comentario & " no campo abaixo é obrigatório o uso de ponto-vírgula ( ; ) "
                vOpcNode(3).Comentario = vOpcNode(3).Comentario & " entre os e-mail´s e ao términdo desta linha."
                vOpcNode(3).Opcoes(0) = "Conteúdo informado"
                vOpcNode(3).Opcoes(1) = "0"
                vOpcNode(3).Default = CHAR_0

                vOpcNode(4).NomeOpcao = "Informe e-mail adicional de resp. pelas audiências"
                vOpcNode(4).Mascara = ""
                vOpcNode(4).Tipo = D_STRING
                vOpcNode(4).Tamanho = 60
                vOpcNode(4).Acesso = 1
                vOpcNode(4).Comentario = "Informe e-mail adicional de resp. pelas audiências"
                vOpcNode(4).Comentario = vOpcNode(4).Comentario & " caso seja necessário."
                vOpcNode(4).Opcoes(0) = "Conteúdo informado"
                vOpcNode(4).Opcoes(1) = "0"
                vOpcNode(4).Default = CHAR_0

                ' Entries 4, 5 and 6 share the same label. Only their position tells them apart,
                ' so their order must not change.
                vOpcNode(5).NomeOpcao = "Informe e-mail adicional de resp. pelas audiências"
                vOpcNode(5).Mascara = ""
                vOpcNode(5).Tipo = D_STRING
                vOpcNode(5).Tamanho = 60
                vOpcNode(5).Acesso = 1
                vOpcNode(5).Comentario = "Informe e-mail adicional de resp. pelas audiências"
                vOpcNode(5).Comentario = vOpcNode(5).Comentario & " caso seja necessário."
                vOpcNode(5).Opcoes(0) = "Conteúdo informado"
                vOpcNode(5).Opcoes(1) = "0"
                vOpcNode(5).Default = CHAR_0

                vOpcNode(6).NomeOpcao = "Informe e-mail adicional de resp. pelas audiências"
                vOpcNode(6).Mascara = ""
                vOpcNode(6).Tipo = D_STRING
                vOpcNode(6).Tamanho = 60
                vOpcNode(6).Acesso = 1
                ' The help text spells out "responsáveis", unlike entries 4 and 5, but the label
                ' stays the same as theirs.
                vOpcNode(6).Comentario = "Informe e-mail adicional de responsáveis pelas audiências"
                vOpcNode(6).Comentario = vOpcNode(6).Comentario & " caso seja necessário."
                vOpcNode(6).Opcoes(0) = "Conteúdo informado"
                vOpcNode(6).Opcoes(1) = "0"
                vOpcNode(6).Default = CHAR_0

            Case 19 'Importações
                ' Only entry 0 exists for Importações, matching the upper bound given here.
                VB6ArrayMethods.Redim6(vOpcNode, 0, 0)

                'Tipo de identificação do empregado para envio de informações para o eSocial
                vOpcNode(0).NomeOpcao = "Matrícula do Colaborador para o eSocial"
                vOpcNode(0).Mascara = "#"
                vOpcNode(0).Tipo = D_INTEGER
                vOpcNode(0).Tamanho = 1
                vOpcNode(0).Acesso = 1
                ' With 1 the payroll number may repeat when numbering is kept separately per
                ' person type. Choices 2 and 3 avoid that, per the help text.
                vOpcNode(0).Comentario = "1-Número da Matrícula do Colaborador no Humanus, 2-Código de Identificação Interno, 3-Composição da Matrícula + Cód. Identificação Interno"
                vOpcNode(0).Comentario = vOpcNode(0).Comentario & " (A primeira opção (1-Número da Matrícula no Humanus)"
                vOpcNode(0).Comentario = vOpcNode(0).Comentario & " pode causar coincidências de número caso as numerações de matrícula sejam independentes por tipo de pessoa,"
                vOpcNode(0).Comentario = vOpcNode(0).Comentario & " a segunda (2-Código de Identificação Interno)"
                vOpcNode(0).Comentario = vOpcNode(0).Comentario & " é o código interno de identificação e não permite coincidências e"
                vOpcNode(0).Comentario = vOpcNode(0).Comentario & " a terceira (3-Composição da Matrícula + Cód. Identificação Interno)"
                vOpcNode(0).Comentario = vOpcNode(0).Comentario & " é a composição da matrícula do colaborador mais o código interno e não permite coincidências.)"
                ' Choices run 1 to 3, and Opcoes(0) stays unset.
                vOpcNode(0).Opcoes(1) = "Número da Matrícula do Colaborador"
                vOpcNode(0).Opcoes(2) = "Código de Identificação Interno"
                vOpcNode(0).Opcoes(3) = "Matrícula Humanus + Cód. Identificação Interno"
                vOpcNode(0).Default = CHAR_0

        End Select
    End Sub

End Module
