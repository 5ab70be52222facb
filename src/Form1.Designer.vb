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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Form1))
        Me.fbd1 = New System.Windows.Forms.FolderBrowserDialog()
        Me.btnBloquear = New System.Windows.Forms.Button()
        Me.btnDesbloquear = New System.Windows.Forms.Button()
        Me.btnProcurar = New System.Windows.Forms.Button()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.txtPastaDestino = New System.Windows.Forms.TextBox()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.txtNomePasta = New System.Windows.Forms.TextBox()
        Me.btnSair = New System.Windows.Forms.Button()
        Me.SuspendLayout()
        '
        'btnBloquear
        '
        Me.btnBloquear.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnBloquear.Image = CType(resources.GetObject("btnBloquear.Image"), System.Drawing.Image)
        Me.btnBloquear.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnBloquear.Location = New System.Drawing.Point(267, 176)
        Me.btnBloquear.Name = "btnBloquear"
        Me.btnBloquear.Size = New System.Drawing.Size(108, 140)
        Me.btnBloquear.TabIndex = 0
        Me.btnBloquear.Text = "Bloquear"
        Me.btnBloquear.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.btnBloquear.UseVisualStyleBackColor = True
        '
        'btnDesbloquear
        '
        Me.btnDesbloquear.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnDesbloquear.Image = CType(resources.GetObject("btnDesbloquear.Image"), System.Drawing.Image)
        Me.btnDesbloquear.Location = New System.Drawing.Point(382, 176)
        Me.btnDesbloquear.Name = "btnDesbloquear"
        Me.btnDesbloquear.Size = New System.Drawing.Size(108, 140)
        Me.btnDesbloquear.TabIndex = 0
        Me.btnDesbloquear.Text = "Desbloquear"
        Me.btnDesbloquear.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.btnDesbloquear.UseVisualStyleBackColor = True
        '
        'btnProcurar
        '
        Me.btnProcurar.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnProcurar.Image = CType(resources.GetObject("btnProcurar.Image"), System.Drawing.Image)
        Me.btnProcurar.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnProcurar.Location = New System.Drawing.Point(17, 176)
        Me.btnProcurar.Name = "btnProcurar"
        Me.btnProcurar.Size = New System.Drawing.Size(161, 45)
        Me.btnProcurar.TabIndex = 0
        Me.btnProcurar.Text = "Procurar"
        Me.btnProcurar.UseVisualStyleBackColor = True
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.Location = New System.Drawing.Point(14, 32)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(121, 18)
        Me.Label1.TabIndex = 1
        Me.Label1.Text = "Pasta de Destino"
        '
        'txtPastaDestino
        '
        Me.txtPastaDestino.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtPastaDestino.Location = New System.Drawing.Point(17, 54)
        Me.txtPastaDestino.Name = "txtPastaDestino"
        Me.txtPastaDestino.Size = New System.Drawing.Size(473, 24)
        Me.txtPastaDestino.TabIndex = 2
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.Location = New System.Drawing.Point(14, 101)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(274, 18)
        Me.Label2.TabIndex = 3
        Me.Label2.Text = "Nome da Pasta a Bloquear/Desbloquear"
        '
        'txtNomePasta
        '
        Me.txtNomePasta.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtNomePasta.Location = New System.Drawing.Point(17, 123)
        Me.txtNomePasta.Name = "txtNomePasta"
        Me.txtNomePasta.Size = New System.Drawing.Size(472, 24)
        Me.txtNomePasta.TabIndex = 4
        '
        'btnSair
        '
        Me.btnSair.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnSair.Image = CType(resources.GetObject("btnSair.Image"), System.Drawing.Image)
        Me.btnSair.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnSair.Location = New System.Drawing.Point(17, 236)
        Me.btnSair.Name = "btnSair"
        Me.btnSair.Size = New System.Drawing.Size(161, 44)
        Me.btnSair.TabIndex = 5
        Me.btnSair.Text = "SAIR"
        Me.btnSair.UseVisualStyleBackColor = True
        '
        'Form1
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.SystemColors.ActiveCaption
        Me.ClientSize = New System.Drawing.Size(507, 327)
        Me.Controls.Add(Me.btnSair)
        Me.Controls.Add(Me.txtNomePasta)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.txtPastaDestino)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.btnProcurar)
        Me.Controls.Add(Me.btnDesbloquear)
        Me.Controls.Add(Me.btnBloquear)
        Me.Name = "Form1"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Boquear/Desbloquear Pastas"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents fbd1 As System.Windows.Forms.FolderBrowserDialog
    Friend WithEvents btnBloquear As System.Windows.Forms.Button
    Friend WithEvents btnDesbloquear As System.Windows.Forms.Button
    Friend WithEvents btnProcurar As System.Windows.Forms.Button
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents txtPastaDestino As System.Windows.Forms.TextBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents txtNomePasta As System.Windows.Forms.TextBox
    Friend WithEvents btnSair As System.Windows.Forms.Button

End Class
