' Stand-in of PRCAFLIB's general helpers (the library can't be had): combos of credenciado types
' and municipalities, the services' binding, endpoint and session, the report helpers, the type
' combo control and the team and inspector names. They read the sample data (DadosExemplo.xml).
Imports System.ServiceModel
Imports System.ServiceModel.Channels
Imports CrystalDecisions.CrystalReports.Engine
Imports PRD1LibNET
Imports Stubs

Namespace PRCAFLIB

    Public Class CCafGen

        Public Enum enTipoComboCredenciado
            comSedeFilial
            estrutura
        End Enum

        ''' <summary>Where the services are: this machine (the stand-ins make no call).</summary>
        Public Const ENDERECO_SERVICOS As String = "http://localhost/PRCAF/"

        Public Shared ReadOnly Property goEndereco As New CEndereco

        ''' <summary>Fills the combo (prCombo or ComboBox) with the types of credenciado, after a blank item when asked.</summary>
        Public Shared Sub MontarComboTipoCredenciado(ByVal oCombo As Object, ByVal eTipo As enTipoComboCredenciado, ByVal bLinhaBranco As Boolean, ByVal sTransacao As String)
            oCombo.Items.Clear()
            If bLinhaBranco Then oCombo.Items.Add("")
            For Each oTipo As Dominio In DadosExemplo.Atual.Tabela("TIPO_CREDENCIADO")
                oCombo.Items.Add(New TipoCredenciadoED With {.CodigoTpCredenciado = oTipo.Codigo, .Descricao = oTipo.Descricao})
            Next
        End Sub

        Public Shared Function GetBind() As Binding
            Return New BasicHttpBinding
        End Function

        Public Shared Function GetEndpointAddress(ByVal sServico As String) As EndpointAddress
            Return New EndpointAddress(ENDERECO_SERVICOS & sServico)
        End Function

        ''' <summary>Hands the logged-on session to a service client; without one, the client gets none.</summary>
        Public Shared Sub gSubSetaDadosSessao(ByVal oCliente As ClienteServico)
            Dim oGeral As CGeralPRA = CGeralPRA.GeralAtivo
            oCliente.Sessao = If(oGeral IsNot Nothing AndAlso oGeral.Logado, oGeral.MTM, Nothing)
        End Sub

        Public Shared Sub SetaCaminhoRel(ByVal oRelatorio As ReportDocument, ByVal sNomeRelatorio As String)
            oRelatorio.Load(sNomeRelatorio)
        End Sub

        Public Shared Sub SetaFormulaRel(ByVal oRelatorio As ReportDocument, ByVal sFormula As String, ByVal sValor As String)
            oRelatorio.FormulaFields(sFormula) = sValor
        End Sub

        Public Shared Sub SetaDataSourceRel(ByVal oRelatorio As ReportDocument, ByVal sTabela As String, ByVal oDados As IEnumerable)
            oRelatorio.Tables(sTabela) = oDados
        End Sub

    End Class

    ''' <summary>Municipalities by postal data: the combo of a state's municipalities and a municipality by code.</summary>
    Public Class CEndereco

        ''' <summary>A blank item when asked, then the state's municipalities, by name when asked.</summary>
        Public Sub MontaComboMunicCEP(ByVal oCombo As ComboBox, ByVal sUf As String, ByVal bLinhaBranco As Boolean,
                                      ByVal bOrdenaNome As Boolean, ByVal bMostraCodigo As Boolean)
            Dim oMunicipios As IEnumerable(Of FiscalizacaoWS.municipioED) = DadosExemplo.Atual.Municipios.Where(Function(oMunic) oMunic.k32Uf = sUf)
            If bOrdenaNome Then oMunicipios = oMunicipios.OrderBy(Function(oMunic) oMunic.k32NomeMunic)
            oCombo.Items.Clear()
            If bLinhaBranco Then oCombo.Items.Add("")
            For Each oMunic As FiscalizacaoWS.municipioED In oMunicipios
                oCombo.Items.Add(New MunicipioCEPED With {.codigoMunicipio = oMunic.k32CodMunic,
                                 .NomeMunicipio = If(bMostraCodigo, oMunic.k32CodMunic & " - ", "") & oMunic.k32NomeMunic})
            Next
        End Sub

        Public Function DescrMunicCEP(ByVal iCodigoMunicipio As Integer) As MunicipioCEPED
            Dim oMunic As FiscalizacaoWS.municipioED = DadosExemplo.Atual.Municipio(iCodigoMunicipio)
            Return New MunicipioCEPED With {.codigoMunicipio = iCodigoMunicipio, .NomeMunicipio = oMunic?.k32NomeMunic}
        End Function

    End Class

    Public Class MunicipioCEPED
        Public Property codigoMunicipio As Integer
        Public Property NomeMunicipio As String

        Public Overrides Function ToString() As String
            Return NomeMunicipio
        End Function
    End Class

    Public Class TipoCredenciadoED
        Public Property CodigoTpCredenciado As Integer
        Public Property Descricao As String

        Public Overrides Function ToString() As String
            Return Descricao
        End Function
    End Class

    ''' <summary>A label and the combo of the types of credenciado, filled when created.</summary>
    Public Class prTipoCredenciado
        Inherits UserControl

        Public ReadOnly cmbTipoCredenciado As New ComboBox With {.DropDownStyle = ComboBoxStyle.DropDownList, .Left = 100, .Width = 260}

        Public Sub New()
            SetStyle(ControlStyles.SupportsTransparentBackColor, True)
            Controls.Add(New Label With {.Text = "Tipo Credenciado:", .AutoSize = True, .Top = 3})
            Controls.Add(cmbTipoCredenciado)
            CCafGen.MontarComboTipoCredenciado(cmbTipoCredenciado, CCafGen.enTipoComboCredenciado.comSedeFilial, True, "")
        End Sub
    End Class

    Public Class EquipeRN
        Public Function BuscaNomeEquipe(ByVal nroIntEquipe As Long) As String
            Return DadosExemplo.Atual.Descricao("EQUIPE", nroIntEquipe)
        End Function
    End Class

    Public Class FiscalRN
        Public Function ConsultaNomeFiscal(ByVal nroIntFiscal As Long) As String
            Return DadosExemplo.Atual.Descricao("FISCAL", nroIntFiscal)
        End Function
    End Class

End Namespace
