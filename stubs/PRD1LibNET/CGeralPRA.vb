' Stand-in of PRD1LibNET, the host shell's library (not to be had): the host's side of a module
' (CGeralPRA), its session (CMTM), a plain stand-in of the sign-in service (CSCA), messages
' (CFunGen) and permissions (CPermTrans). Only the members that the module calls.
Namespace PRD1LibNET

    ''' <summary>
    ''' Base of a module's Geral: the host creates it, calls Logon and asks it for menus and forms.
    ''' </summary>
    Public MustInherit Class CGeralPRA

        ''' <summary>The module instance the host created last; the stand-ins read its session.</summary>
        Public Shared Property GeralAtivo As CGeralPRA

        ''' <summary>The host's loaded modules by name, as PegaAutoModulo finds them.</summary>
        Public Shared ReadOnly Property AutoModulos As New Dictionary(Of String, Object)(StringComparer.OrdinalIgnoreCase)

        Public Property App As CAppVB6
        Public ReadOnly Property FunGen As New CFunGen
        Public Property TrataBD As PRD1LibC.GDDtrataBD
        Public Property MTM As CMTM
        Public Property SCA As CSCA
        Public Property MunicCreden As String

        Protected Sub New()
            GeralAtivo = Me
        End Sub

        Public MustOverride Function MenuClicado(ByVal sNomeMenu As String) As Object
        Public MustOverride Function HabilitarItemMenu(ByVal sNomeMenu As String) As Boolean
        Public MustOverride ReadOnly Property GDDModuloID As String
        Public MustOverride ReadOnly Property GDDVersaoModulo As Integer
        Public MustOverride ReadOnly Property UsandoModuloGDDauxiliar As Boolean
        Public MustOverride Sub FecharJanelasAtivas()

        ''' <summary>Keeps the logged-on session and opens the domain tables.</summary>
        Public Overridable Sub Logon(ByVal objMTM As Object, ByVal objSCA As Object, ByVal sMunicCreden As String)
            MTM = objMTM
            SCA = objSCA
            MunicCreden = sMunicCreden
            TrataBD = New PRD1LibC.GDDtrataBD
        End Sub

        Public Function Logado() As Boolean
            Return MTM IsNot Nothing
        End Function

        Public Function PossuiPerm(ByVal sWindow As String, ByVal sTransacao As String, ByVal sFuncao As String, Optional ByVal oControle As Object = Nothing) As Boolean
            Return Logado() AndAlso SCA IsNot Nothing AndAlso SCA.PossuiPerm(sWindow, sTransacao, sFuncao)
        End Function

        Public Sub ShowForm(ByVal oForm As Form, ByVal bModal As Boolean)
            If bModal Then
                oForm.ShowDialog()
            Else
                oForm.Show()
            End If
        End Sub

        ''' <summary>The host's loaded module of that name, Nothing when it is not loaded.</summary>
        Public Function PegaAutoModulo(ByVal sNomeModulo As String) As Object
            Dim oModulo As Object = Nothing
            AutoModulos.TryGetValue(sNomeModulo, oModulo)
            Return oModulo
        End Function

    End Class

    ''' <summary>The module's application data, VB6 style.</summary>
    Public Class CAppVB6
        Public ReadOnly Property Assembly As System.Reflection.Assembly

        Public Sub New(ByVal oAssembly As System.Reflection.Assembly)
            Assembly = oAssembly
        End Sub
    End Class

    ''' <summary>The host's session: who is logged on, for which client and municipality.</summary>
    Public Class CMTM
        Public Property pMTM As New CDadosMTM
    End Class

    Public Class CDadosMTM
        <XmlAttribute> Public Property Cliente As String
        <XmlAttribute> Public Property Operador As String
        <XmlAttribute> Public Property NomeMunic As String
    End Class

    ''' <summary>Plain stand-in of the sign-in service: the operator's granted window/transaction/function triples.</summary>
    Public Class CSCA
        <XmlElement("Permissao")> Public Property Permissoes As New List(Of String)

        Public Function PossuiPerm(ByVal sWindow As String, ByVal sTransacao As String, ByVal sFuncao As String) As Boolean
            Return Permissoes.Contains(sWindow & "/" & sTransacao & "/" & sFuncao)
        End Function
    End Class

    Public Class CPermTrans
        Public ReadOnly Property Window As String
        Public ReadOnly Property Transacao As String
        Public ReadOnly Property Funcao As String

        Public Sub New(ByVal sWindow As String, ByVal sTransacao As String, ByVal sFuncao As String)
            Window = sWindow
            Transacao = sTransacao
            Funcao = sFuncao
        End Sub
    End Class

    ''' <summary>Messages to the user; each also goes to System.Diagnostics.Trace.</summary>
    Public Class CFunGen
        Public Enum enTipo
            Combo_Generico
            Texto
        End Enum

        Public Shared Sub Aviso(ByVal sMensagem As String, Optional ByVal oDono As IWin32Window = Nothing)
            Trace.WriteLine(sMensagem, "Aviso")
            MessageBox.Show(oDono, sMensagem, "Aviso", MessageBoxButtons.OK, MessageBoxIcon.Information)
        End Sub

        Public Shared Sub TrataErro(ByVal ex As Exception)
            TrataErro(ex.Message, ex)
        End Sub

        Public Shared Sub TrataErro(ByVal sMensagem As String, ByVal ex As Exception)
            Trace.WriteLine(sMensagem & vbCrLf & ex.ToString, "Erro")
            MessageBox.Show(sMensagem & If(sMensagem = ex.Message, "", vbCrLf & ex.Message), "Erro", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Sub
    End Class

End Namespace
