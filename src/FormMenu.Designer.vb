<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FormMenu
    Inherits System.Windows.Forms.Form

    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.ButtonEs01 = New System.Windows.Forms.Button()
        Me.ButtonEs02 = New System.Windows.Forms.Button()
        Me.ButtonEsci = New System.Windows.Forms.Button()
        Me.SuspendLayout()
        '
        'ButtonEs01
        '
        Me.ButtonEs01.Location = New System.Drawing.Point(40, 30)
        Me.ButtonEs01.Name = "ButtonEs01"
        Me.ButtonEs01.Size = New System.Drawing.Size(320, 50)
        Me.ButtonEs01.TabIndex = 0
        Me.ButtonEs01.Text = "Problemi"
        Me.ButtonEs01.UseVisualStyleBackColor = True
        '
        'ButtonEs02
        '
        Me.ButtonEs02.Location = New System.Drawing.Point(40, 95)
        Me.ButtonEs02.Name = "ButtonEs02"
        Me.ButtonEs02.Size = New System.Drawing.Size(320, 50)
        Me.ButtonEs02.TabIndex = 1
        Me.ButtonEs02.Text = "Contare"
        Me.ButtonEs02.UseVisualStyleBackColor = True
        '
        'ButtonEsci
        '
        Me.ButtonEsci.Location = New System.Drawing.Point(40, 160)
        Me.ButtonEsci.Name = "ButtonEsci"
        Me.ButtonEsci.Size = New System.Drawing.Size(320, 50)
        Me.ButtonEsci.TabIndex = 2
        Me.ButtonEsci.Text = "Esci"
        Me.ButtonEsci.UseVisualStyleBackColor = True
        '
        'FormMenu
        '
        Me.BackColor = System.Drawing.Color.SteelBlue
        Me.ClientSize = New System.Drawing.Size(400, 240)
        Me.Controls.Add(Me.ButtonEs01)
        Me.Controls.Add(Me.ButtonEs02)
        Me.Controls.Add(Me.ButtonEsci)
        Me.Font = New System.Drawing.Font("Tahoma", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.MaximizeBox = False
        Me.Name = "FormMenu"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "In aula"
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents ButtonEs01 As System.Windows.Forms.Button
    Friend WithEvents ButtonEs02 As System.Windows.Forms.Button
    Friend WithEvents ButtonEsci As System.Windows.Forms.Button
End Class
