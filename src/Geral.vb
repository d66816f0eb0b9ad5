' Connects the CAF module to the host framework by overriding CGeralPRA. It maps menu names to the
' forms they open, enables menus from the login state and permissions, and reports the module's
' identity. The constructor stores this instance in goGeral. Modulo's PossuiPerm and Logado read
' that field, so an instance must exist before either is called.
Imports PRD1LibNET

Public Class Geral
    Inherits PRD1LibNET.CGeralPRA
    Public Enum TPCreden As Integer
        eCFC = 1
        eCRVA = 5
        eCRD = 10
        eFPT = 20
        eDespachante = 14
        eTodos = 99
    End Enum
    ''' <summary>
    ''' Retorna o formulário de acordo com o nome do menu clicado   
    ''' </summary>
    ''' <param name="sNomeMenu"></param>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Public Overrides Function MenuClicado(ByVal sNomeMenu As String) As Object
        ' Any name not listed returns Nothing, so callers must allow for it. If creating a form
        ' throws, TrataErro handles the error and the function falls through, which also returns
        ' Nothing.
        Try
            Select Case sNomeMenu
                Case "mnuConHistFiscalizacao"
                    Return New frmConsultaHistoricoCredenciados
                Case "mnuConProcAdm"
                    Return New frmProcAdmConsultaTpCreden
                Case "mnuConsultaGeral"
                    Return New frmConsultaHistoricoGeral
                Case Else
                    Return Nothing
            End Select
        Catch ex As Exception
            goGeral.FunGen.TrataErro("Erro ao clicar o menu '" & sNomeMenu & "'.", ex)
        End Try
    End Function
#Region "Habilitar Menus"
    ''' <summary>
    ''' When no one is logged in, every menu is disabled. When logged in, a listed menu is enabled
    ''' if any one of its permission functions is granted. For example, holding only "CRD" on
    ''' "CONSHIST" is enough to enable mnuConHistFiscalizacao. Non-short-circuit Or still calls
    ''' PossuiPerm for all three functions.
    ''' </summary>
    Public Overrides Function HabilitarItemMenu(sNomeMenu As String) As Boolean
        Dim Retorno As Boolean = True

        If Not Logado() Then
            Select Case sNomeMenu
                Case Else
                    Retorno = False
            End Select

        Else
            Select Case sNomeMenu
                Case "mnuConHistFiscalizacao"
                    Retorno = _
                        PossuiPerm("CAF", "CONSHIST", "HAB") Or _
                        PossuiPerm("CAF", "CONSHIST", "CRD") Or _
                        PossuiPerm("CAF", "CONSHIST", "VEI")

                Case "mnuConProcAdm"
                    Retorno = _
                        PossuiPerm("CAF", "CONS-PROC-ADM", "HAB") Or _
                        PossuiPerm("CAF", "CONS-PROC-ADM", "CRD") Or _
                        PossuiPerm("CAF", "CONS-PROC-ADM", "VEI")

                Case "mnuConsultaGeral"
                    Retorno = PossuiPerm("CAF", "HIST-CREDEN", "L")

                Case Else
                    Retorno = False
            End Select
        End If

        Return Retorno
    End Function

#End Region
    Public Sub New()
        Try
            App = New CAppVB6(System.Reflection.Assembly.GetExecutingAssembly)
            ' This sets the shared module-level reference that PossuiPerm, Logado and goTrataBD
            ' read.
            goGeral = Me
        Catch ex As Exception
            Throw ex
        End Try
    End Sub
    Public Overrides ReadOnly Property GDDModuloID As String
        Get
            ' This must match the window id "CAF" that HabilitarItemMenu passes to PossuiPerm.
            Return "CAF"
        End Get
    End Property
    Public Overrides ReadOnly Property GDDVersaoModulo As Integer
        Get
            Return 1
        End Get
    End Property
    Public Overrides Sub Logon(ByVal objMTM As Object, ByVal objSCA As Object, ByVal sMunicCreden As String)
        MyBase.Logon(objMTM, objSCA, sMunicCreden)
    End Sub
    Public Overrides ReadOnly Property UsandoModuloGDDauxiliar As Boolean
        Get
            Return False
        End Get
    End Property
    Public Overrides Sub FecharJanelasAtivas()
    End Sub


End Class
