<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmReincidente
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.btnFechar = New PRD1LibNET.prButton()
        Me.btnAjuda = New PRD1LibNET.prButton()
        Me.btnImprimirRelatorio = New PRD1LibNET.prButton()
        Me.SuspendLayout()
        '
        'btnFechar
        '
        Me.btnFechar.Location = New System.Drawing.Point(702, 12)
        Me.btnFechar.Name = "btnFechar"
        Me.btnFechar.Size = New System.Drawing.Size(75, 23)
        Me.btnFechar.TabIndex = 0
        Me.btnFechar.Text = "Fechar"
        Me.btnFechar.UseVisualStyleBackColor = True
        '
        'btnAjuda
        '
        Me.btnAjuda.Location = New System.Drawing.Point(702, 41)
        Me.btnAjuda.Name = "btnAjuda"
        Me.btnAjuda.Size = New System.Drawing.Size(75, 23)
        Me.btnAjuda.TabIndex = 1
        Me.btnAjuda.Text = "Ajuda"
        Me.btnAjuda.UseVisualStyleBackColor = True
        '
        'btnImprimirRelatorio
        '
        Me.btnImprimirRelatorio.Location = New System.Drawing.Point(702, 70)
        Me.btnImprimirRelatorio.Name = "btnImprimirRelatorio"
        Me.btnImprimirRelatorio.Size = New System.Drawing.Size(75, 36)
        Me.btnImprimirRelatorio.TabIndex = 2
        Me.btnImprimirRelatorio.Text = "Imprimir Relatório"
        Me.btnImprimirRelatorio.UseVisualStyleBackColor = True
        '
        'frmReincidente
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.AutoScroll = True
        Me.ClientSize = New System.Drawing.Size(789, 277)
        Me.Controls.Add(Me.btnImprimirRelatorio)
        Me.Controls.Add(Me.btnAjuda)
        Me.Controls.Add(Me.btnFechar)
        Me.MaximumSize = New System.Drawing.Size(805, 500)
        Me.Name = "frmReincidente"
        Me.Text = "Reincidentes"
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents btnFechar As PRD1LibNET.prButton
    Friend WithEvents btnAjuda As PRD1LibNET.prButton
    Friend WithEvents btnImprimirRelatorio As PRD1LibNET.prButton
End Class
