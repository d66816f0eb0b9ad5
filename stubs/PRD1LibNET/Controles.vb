' Stand-in of PRD1LibNET's input controls (the host shell's library, not to be had): a button,
' a labelled text box and a labelled combo, with the members the designers and forms use.
Namespace PRD1LibNET

    Public Class prButton
        Inherits Button
    End Class

    ''' <summary>The label LabelText at the left and the box at LeftControl, shared by prTextBase and prCombo.</summary>
    Public MustInherit Class prCampoBase
        Inherits UserControl

        Private ReadOnly lblTexto As New Label With {.AutoSize = True, .Top = 3}
        Protected ReadOnly Caixa As Control
        Private miLeftControl As Integer

        ' Designer-only settings.
        Public AceitaAcentos As Boolean, ReadOnly_ As Boolean
        Public MaxLength, SelectionLength, SelectionStart As Integer

        Protected Sub New(ByVal oCaixa As Control)
            SetStyle(ControlStyles.SupportsTransparentBackColor, True)
            Caixa = oCaixa
            Controls.Add(lblTexto)
            Controls.Add(Caixa)
            AddHandler Caixa.TextChanged, Sub(sender, e) OnTextChanged(e)
        End Sub

        Public Property LabelText As String
            Get
                Return lblTexto.Text
            End Get
            Set(ByVal value As String)
                lblTexto.Text = value
            End Set
        End Property

        Public Property LeftControl As Integer
            Get
                Return miLeftControl
            End Get
            Set(ByVal value As Integer)
                miLeftControl = value
                PerformLayout()
            End Set
        End Property

        Public Overrides Property Text As String
            Get
                Return Caixa.Text
            End Get
            Set(ByVal value As String)
                Caixa.Text = value
            End Set
        End Property

        Protected Overrides Sub ScaleControl(ByVal oFator As SizeF, ByVal eLimites As BoundsSpecified)
            MyBase.ScaleControl(oFator, eLimites)
            miLeftControl = CInt(miLeftControl * oFator.Width)
        End Sub

        Protected Overrides Sub OnLayout(ByVal e As LayoutEventArgs)
            MyBase.OnLayout(e)
            Caixa.SetBounds(miLeftControl, 0, Math.Max(20, Width - miLeftControl), Caixa.Height)
        End Sub
    End Class

    Public Class prTextBase
        Inherits prCampoBase

        Public Enum enTipo
            Normal
            Texto
        End Enum

        ' Designer-only settings.
        Public Borda As BorderStyle, ScrollBars As ScrollBars, Tipo As enTipo, TextValor As Decimal
        Public ComMascara, LimpaQuandoZero, Multiline, NoBorderReadOnly, SomenteMaiusculas, UsarAceitosNaoAceitos As Boolean
        Public Mask, SelectedText, TabelaAceitos, TabelaNaoAceitos As String
        Public MaxLenght, VlrMaxDecimais, VlrMaxTamanho As Integer

        Public Sub New()
            MyBase.New(New TextBox)
        End Sub

        Public Property [ReadOnly] As Boolean
            Get
                Return CType(Caixa, TextBox).ReadOnly
            End Get
            Set(ByVal value As Boolean)
                CType(Caixa, TextBox).ReadOnly = value
            End Set
        End Property
    End Class

    Public Class prTextBox
        Inherits prTextBase
    End Class

    ''' <summary>
    ''' A labelled combo. Value is column ValueCol of the selected item's text split by ColDelim;
    ''' the list shows the first column.
    ''' </summary>
    Public Class prCombo
        Inherits prCampoBase

        Private ReadOnly cboCaixa As ComboBox

        Public ColDelim As String = "|"
        Public ValueCol As Integer

        ' Designer-only settings.
        Public AutoCompleteMode As AutoCompleteMode, AutoCompleteSource As AutoCompleteSource, Tipo As CFunGen.enTipo
        Public ChaveHistorico, DisplayMember, ValueMember As String
        Public [ReadOnly], Sorted, UsarHistorico As Boolean
        Public ListIndex As Integer

        Public Sub New()
            MyBase.New(New ComboBox With {.FormattingEnabled = True})
            cboCaixa = CType(Caixa, ComboBox)
            AddHandler cboCaixa.Format, Sub(sender, e) e.Value = Coluna(e.ListItem, 0)
        End Sub

        Public ReadOnly Property Items As ComboBox.ObjectCollection
            Get
                Return cboCaixa.Items
            End Get
        End Property

        Public Property DropDownStyle As ComboBoxStyle
            Get
                Return cboCaixa.DropDownStyle
            End Get
            Set(ByVal value As ComboBoxStyle)
                cboCaixa.DropDownStyle = value
            End Set
        End Property

        Public Property SelectedIndex As Integer
            Get
                Return cboCaixa.SelectedIndex
            End Get
            Set(ByVal value As Integer)
                cboCaixa.SelectedIndex = value
            End Set
        End Property

        Public Property SelectedItem As Object
            Get
                Return cboCaixa.SelectedItem
            End Get
            Set(ByVal value As Object)
                cboCaixa.SelectedItem = value
            End Set
        End Property

        ''' <summary>Column ValueCol of the selected item; blank when none is selected.</summary>
        Public Property Value As Object
            Get
                Return If(cboCaixa.SelectedItem Is Nothing, "", Coluna(cboCaixa.SelectedItem, ValueCol))
            End Get
            Set(ByVal value As Object)
                cboCaixa.SelectedIndex = -1
                For Each oItem As Object In cboCaixa.Items
                    If value IsNot Nothing AndAlso Coluna(oItem, ValueCol) = CStr(value) Then cboCaixa.SelectedItem = oItem
                Next
            End Set
        End Property

        Private Function Coluna(ByVal oItem As Object, ByVal iColuna As Integer) As String
            Dim asColunas() As String = Split(If(oItem, "").ToString, ColDelim)
            Return If(iColuna < asColunas.Length, asColunas(iColuna), "")
        End Function
    End Class

    Public Enum enBotoesMovimentoItens
        Nenhum
    End Enum

    Public Enum enLarguraBotoesLaterais
        Padrao
        tamMedio
    End Enum

    Public Enum enOrientacaoImpressao
        Retrato
        Paisagem
    End Enum

End Namespace
