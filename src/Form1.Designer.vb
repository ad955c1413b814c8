<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Form1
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
        Me.dgvDados = New System.Windows.Forms.DataGridView()
        Me.btnPegarLinhas = New System.Windows.Forms.Button()
        Me.lbSelecao = New System.Windows.Forms.ListBox()
        Me.lblmsg = New System.Windows.Forms.Label()
        Me.btnFechar = New System.Windows.Forms.Button()
        CType(Me.dgvDados, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'dgvDados
        '
        Me.dgvDados.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.dgvDados.Location = New System.Drawing.Point(12, 23)
        Me.dgvDados.Name = "dgvDados"
        Me.dgvDados.Size = New System.Drawing.Size(412, 216)
        Me.dgvDados.TabIndex = 0
        '
        'btnPegarLinhas
        '
        Me.btnPegarLinhas.Location = New System.Drawing.Point(12, 245)
        Me.btnPegarLinhas.Name = "btnPegarLinhas"
        Me.btnPegarLinhas.Size = New System.Drawing.Size(216, 35)
        Me.btnPegarLinhas.TabIndex = 3
        Me.btnPegarLinhas.Text = "Pegar Linhas Selecionadas"
        Me.btnPegarLinhas.UseVisualStyleBackColor = True
        '
        'lbSelecao
        '
        Me.lbSelecao.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.lbSelecao.ForeColor = System.Drawing.Color.Blue
        Me.lbSelecao.FormattingEnabled = True
        Me.lbSelecao.Location = New System.Drawing.Point(430, 23)
        Me.lbSelecao.Name = "lbSelecao"
        Me.lbSelecao.Size = New System.Drawing.Size(190, 212)
        Me.lbSelecao.TabIndex = 4
        '
        'lblmsg
        '
        Me.lblmsg.AutoSize = True
        Me.lblmsg.Location = New System.Drawing.Point(430, 238)
        Me.lblmsg.Name = "lblmsg"
        Me.lblmsg.Size = New System.Drawing.Size(0, 13)
        Me.lblmsg.TabIndex = 5
        '
        'btnFechar
        '
        Me.btnFechar.Location = New System.Drawing.Point(349, 245)
        Me.btnFechar.Name = "btnFechar"
        Me.btnFechar.Size = New System.Drawing.Size(75, 35)
        Me.btnFechar.TabIndex = 6
        Me.btnFechar.Text = "Encerrar"
        Me.btnFechar.UseVisualStyleBackColor = True
        '
        'Form1
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.SystemColors.ActiveCaption
        Me.ClientSize = New System.Drawing.Size(632, 292)
        Me.Controls.Add(Me.btnFechar)
        Me.Controls.Add(Me.lblmsg)
        Me.Controls.Add(Me.lbSelecao)
        Me.Controls.Add(Me.btnPegarLinhas)
        Me.Controls.Add(Me.dgvDados)
        Me.Name = "Form1"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Linhas Selecionadas - DataGridView"
        CType(Me.dgvDados, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents dgvDados As System.Windows.Forms.DataGridView
    Friend WithEvents btnPegarLinhas As System.Windows.Forms.Button
    Friend WithEvents lbSelecao As System.Windows.Forms.ListBox
    Friend WithEvents lblmsg As System.Windows.Forms.Label
    Friend WithEvents btnFechar As System.Windows.Forms.Button

End Class
