<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FormEs01
    Inherits System.Windows.Forms.Form

    'Form esegue l'override del metodo Dispose per pulire l'elenco dei componenti.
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

    'Richiesto da Progettazione Windows Form
    Private components As System.ComponentModel.IContainer

    'NOTA: la procedura che segue è richiesta da Progettazione Windows Form
    'Può essere modificata in Progettazione Windows Form.  
    'Non modificarla nell'editor del codice.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(FormEs01))
        Me.WinFormResizer1 = New FengariSystem.Windows.Forms.WinFormResizer(Me.components)
        Me.MainMenu1 = New System.Windows.Forms.MenuStrip()
        Me.mnuAzzera = New System.Windows.Forms.ToolStripMenuItem()
        Me.EserciziCompletatiToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ApriFoglioOpenOfficeToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.SalvaPDFToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuEsci = New System.Windows.Forms.ToolStripMenuItem()
        Me.PulsanteAvanti = New System.Windows.Forms.Button()
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.AxShockwaveFlash1 = New AxShockwaveFlashObjects.AxShockwaveFlash()
        Me.ButtonParla = New System.Windows.Forms.Button()
        Me.LabelConsegna = New System.Windows.Forms.Label()
        Me.Timer1 = New System.Windows.Forms.Timer(Me.components)
        Me.TimerAvvio = New System.Windows.Forms.Timer(Me.components)
        Me.TextBoxNumero = New System.Windows.Forms.TextBox()
        Me.CtrlEsattiErratiOrizzontale1 = New LibBririvex.ctrlEsattiErratiOrizzontale()
        Me.LabelSpiega = New System.Windows.Forms.Label()
        CType(Me.WinFormResizer1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.MainMenu1.SuspendLayout()
        Me.Panel1.SuspendLayout()
        CType(Me.AxShockwaveFlash1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'WinFormResizer1
        '
        Me.WinFormResizer1.Name = "WinFormResizer1"
        Me.WinFormResizer1.ReferenceDpi = 120
        Me.WinFormResizer1.ReferenceHeight = 900
        Me.WinFormResizer1.ReferenceWidth = 1440
        Me.WinFormResizer1.SaveTargetBounds = False
        Me.WinFormResizer1.Target = Me
        '
        'MainMenu1
        '
        Me.MainMenu1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnuAzzera, Me.EserciziCompletatiToolStripMenuItem, Me.mnuEsci})
        Me.MainMenu1.Location = New System.Drawing.Point(0, 0)
        Me.MainMenu1.Name = "MainMenu1"
        Me.MainMenu1.Size = New System.Drawing.Size(960, 28)
        Me.MainMenu1.TabIndex = 17
        '
        'mnuAzzera
        '
        Me.mnuAzzera.Name = "mnuAzzera"
        Me.mnuAzzera.Size = New System.Drawing.Size(119, 24)
        Me.mnuAzzera.Text = "&Azzera esercizi"
        '
        'EserciziCompletatiToolStripMenuItem
        '
        Me.EserciziCompletatiToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ApriFoglioOpenOfficeToolStripMenuItem, Me.SalvaPDFToolStripMenuItem})
        Me.EserciziCompletatiToolStripMenuItem.Name = "EserciziCompletatiToolStripMenuItem"
        Me.EserciziCompletatiToolStripMenuItem.Size = New System.Drawing.Size(146, 24)
        Me.EserciziCompletatiToolStripMenuItem.Text = "E&sercizi completati"
        '
        'ApriFoglioOpenOfficeToolStripMenuItem
        '
        Me.ApriFoglioOpenOfficeToolStripMenuItem.Name = "ApriFoglioOpenOfficeToolStripMenuItem"
        Me.ApriFoglioOpenOfficeToolStripMenuItem.Size = New System.Drawing.Size(230, 24)
        Me.ApriFoglioOpenOfficeToolStripMenuItem.Text = "Apri foglio OpenOffice"
        '
        'SalvaPDFToolStripMenuItem
        '
        Me.SalvaPDFToolStripMenuItem.Name = "SalvaPDFToolStripMenuItem"
        Me.SalvaPDFToolStripMenuItem.Size = New System.Drawing.Size(230, 24)
        Me.SalvaPDFToolStripMenuItem.Text = "Salva PDF"
        '
        'mnuEsci
        '
        Me.mnuEsci.Name = "mnuEsci"
        Me.mnuEsci.Size = New System.Drawing.Size(46, 24)
        Me.mnuEsci.Text = "&Esci"
        '
        'PulsanteAvanti
        '
        Me.PulsanteAvanti.BackColor = System.Drawing.SystemColors.Control
        Me.PulsanteAvanti.Font = New System.Drawing.Font("Tahoma", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.PulsanteAvanti.ForeColor = System.Drawing.SystemColors.ControlText
        Me.PulsanteAvanti.Image = CType(resources.GetObject("PulsanteAvanti.Image"), System.Drawing.Image)
        Me.PulsanteAvanti.Location = New System.Drawing.Point(856, 648)
        Me.PulsanteAvanti.Name = "PulsanteAvanti"
        Me.PulsanteAvanti.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.PulsanteAvanti.Size = New System.Drawing.Size(80, 60)
        Me.PulsanteAvanti.TabIndex = 37
        Me.PulsanteAvanti.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.PulsanteAvanti.UseVisualStyleBackColor = False
        '
        'Panel1
        '
        Me.Panel1.Controls.Add(Me.AxShockwaveFlash1)
        Me.Panel1.Location = New System.Drawing.Point(12, 31)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(924, 505)
        Me.Panel1.TabIndex = 40
        '
        'AxShockwaveFlash1
        '
        Me.AxShockwaveFlash1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.AxShockwaveFlash1.Enabled = True
        Me.AxShockwaveFlash1.Location = New System.Drawing.Point(0, 0)
        Me.AxShockwaveFlash1.Name = "AxShockwaveFlash1"
        Me.AxShockwaveFlash1.OcxState = CType(resources.GetObject("AxShockwaveFlash1.OcxState"), System.Windows.Forms.AxHost.State)
        Me.AxShockwaveFlash1.Size = New System.Drawing.Size(924, 505)
        Me.AxShockwaveFlash1.TabIndex = 0
        '
        'ButtonParla
        '
        Me.ButtonParla.BackColor = System.Drawing.SystemColors.Control
        Me.ButtonParla.Font = New System.Drawing.Font("Tahoma", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ButtonParla.ForeColor = System.Drawing.SystemColors.ControlText
        Me.ButtonParla.Image = CType(resources.GetObject("ButtonParla.Image"), System.Drawing.Image)
        Me.ButtonParla.Location = New System.Drawing.Point(759, 648)
        Me.ButtonParla.Name = "ButtonParla"
        Me.ButtonParla.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.ButtonParla.Size = New System.Drawing.Size(80, 60)
        Me.ButtonParla.TabIndex = 78
        Me.ButtonParla.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.ButtonParla.UseVisualStyleBackColor = False
        Me.ButtonParla.Visible = False
        '
        'LabelConsegna
        '
        Me.LabelConsegna.BackColor = System.Drawing.Color.White
        Me.LabelConsegna.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.LabelConsegna.Font = New System.Drawing.Font("Tahoma", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelConsegna.ForeColor = System.Drawing.Color.Black
        Me.LabelConsegna.Location = New System.Drawing.Point(12, 564)
        Me.LabelConsegna.Name = "LabelConsegna"
        Me.LabelConsegna.Size = New System.Drawing.Size(735, 64)
        Me.LabelConsegna.TabIndex = 81
        Me.LabelConsegna.Text = " "
        Me.LabelConsegna.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Timer1
        '
        Me.Timer1.Interval = 1000
        '
        'TimerAvvio
        '
        Me.TimerAvvio.Interval = 500
        '
        'TextBoxNumero
        '
        Me.TextBoxNumero.Font = New System.Drawing.Font("Tahoma", 28.2!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBoxNumero.Location = New System.Drawing.Point(771, 564)
        Me.TextBoxNumero.MaxLength = 2
        Me.TextBoxNumero.Name = "TextBoxNumero"
        Me.TextBoxNumero.Size = New System.Drawing.Size(165, 64)
        Me.TextBoxNumero.TabIndex = 0
        Me.TextBoxNumero.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'CtrlEsattiErratiOrizzontale1
        '
        Me.CtrlEsattiErratiOrizzontale1.BackColor = System.Drawing.Color.Transparent
        Me.CtrlEsattiErratiOrizzontale1.ColoreEtichette = System.Drawing.Color.Black
        Me.CtrlEsattiErratiOrizzontale1.DimensioneFont = 10
        Me.CtrlEsattiErratiOrizzontale1.Location = New System.Drawing.Point(12, 631)
        Me.CtrlEsattiErratiOrizzontale1.Name = "CtrlEsattiErratiOrizzontale1"
        Me.CtrlEsattiErratiOrizzontale1.Size = New System.Drawing.Size(251, 82)
        Me.CtrlEsattiErratiOrizzontale1.StringaErrati = "Errati"
        Me.CtrlEsattiErratiOrizzontale1.StringaEsatti = "Esatti"
        Me.CtrlEsattiErratiOrizzontale1.TabIndex = 82
        '
        'LabelSpiega
        '
        Me.LabelSpiega.AutoSize = True
        Me.LabelSpiega.Font = New System.Drawing.Font("Tahoma", 7.8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelSpiega.ForeColor = System.Drawing.Color.White
        Me.LabelSpiega.Location = New System.Drawing.Point(247, 685)
        Me.LabelSpiega.Name = "LabelSpiega"
        Me.LabelSpiega.Size = New System.Drawing.Size(47, 17)
        Me.LabelSpiega.TabIndex = 83
        Me.LabelSpiega.Text = "Label1"
        '
        'FormEs01
        '
        Me.AllowDrop = True
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.None
        Me.BackColor = System.Drawing.Color.SteelBlue
        Me.ClientSize = New System.Drawing.Size(960, 720)
        Me.Controls.Add(Me.LabelSpiega)
        Me.Controls.Add(Me.CtrlEsattiErratiOrizzontale1)
        Me.Controls.Add(Me.TextBoxNumero)
        Me.Controls.Add(Me.LabelConsegna)
        Me.Controls.Add(Me.ButtonParla)
        Me.Controls.Add(Me.Panel1)
        Me.Controls.Add(Me.PulsanteAvanti)
        Me.Controls.Add(Me.MainMenu1)
        Me.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.None
        Me.Name = "FormEs01"
        Me.WindowState = System.Windows.Forms.FormWindowState.Maximized
        CType(Me.WinFormResizer1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.MainMenu1.ResumeLayout(False)
        Me.MainMenu1.PerformLayout()
        Me.Panel1.ResumeLayout(False)
        CType(Me.AxShockwaveFlash1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents WinFormResizer1 As FengariSystem.Windows.Forms.WinFormResizer
    Public WithEvents MainMenu1 As System.Windows.Forms.MenuStrip
    Public WithEvents mnuAzzera As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents EserciziCompletatiToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ApriFoglioOpenOfficeToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Public WithEvents mnuEsci As System.Windows.Forms.ToolStripMenuItem
    Public WithEvents PulsanteAvanti As System.Windows.Forms.Button
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents AxShockwaveFlash1 As AxShockwaveFlashObjects.AxShockwaveFlash
    Friend WithEvents SalvaPDFToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Public WithEvents ButtonParla As System.Windows.Forms.Button
    Friend WithEvents LabelConsegna As System.Windows.Forms.Label
    Friend WithEvents Timer1 As System.Windows.Forms.Timer
    Friend WithEvents TimerAvvio As System.Windows.Forms.Timer
    Friend WithEvents TextBoxNumero As System.Windows.Forms.TextBox
    Friend WithEvents CtrlEsattiErratiOrizzontale1 As LibBririvex.ctrlEsattiErratiOrizzontale
    Friend WithEvents LabelSpiega As System.Windows.Forms.Label

End Class
