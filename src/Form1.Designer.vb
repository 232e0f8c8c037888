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
        Me.ServiceController1 = New System.ServiceProcess.ServiceController
        Me.listaDrivers = New System.Windows.Forms.ListView
        Me.StatusStrip1 = New System.Windows.Forms.StatusStrip
        Me.lblStato = New System.Windows.Forms.ToolStripStatusLabel
        Me.progressBar = New System.Windows.Forms.ToolStripProgressBar
        Me.ToolStripSplitButton1 = New System.Windows.Forms.ToolStripSplitButton
        Me.RiavviaToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.SospendiToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.InterrompiToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.AvviaToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.lblNumeroDrivers = New System.Windows.Forms.ToolStripStatusLabel
        Me.lblInfo = New System.Windows.Forms.ToolStripStatusLabel
        Me.StatusStrip1.SuspendLayout()
        Me.SuspendLayout()
        '
        'listaDrivers
        '
        Me.listaDrivers.BackColor = System.Drawing.SystemColors.Window
        Me.listaDrivers.Dock = System.Windows.Forms.DockStyle.Fill
        Me.listaDrivers.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.listaDrivers.ForeColor = System.Drawing.Color.Black
        Me.listaDrivers.FullRowSelect = True
        Me.listaDrivers.Location = New System.Drawing.Point(0, 0)
        Me.listaDrivers.MultiSelect = False
        Me.listaDrivers.Name = "listaDrivers"
        Me.listaDrivers.Size = New System.Drawing.Size(753, 406)
        Me.listaDrivers.TabIndex = 6
        Me.listaDrivers.UseCompatibleStateImageBehavior = False
        Me.listaDrivers.View = System.Windows.Forms.View.Details
        '
        'StatusStrip1
        '
        Me.StatusStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.lblStato, Me.progressBar, Me.ToolStripSplitButton1, Me.lblNumeroDrivers, Me.lblInfo})
        Me.StatusStrip1.Location = New System.Drawing.Point(0, 384)
        Me.StatusStrip1.Name = "StatusStrip1"
        Me.StatusStrip1.Size = New System.Drawing.Size(753, 22)
        Me.StatusStrip1.TabIndex = 7
        Me.StatusStrip1.Text = "StatusStrip1"
        '
        'lblStato
        '
        Me.lblStato.Name = "lblStato"
        Me.lblStato.Size = New System.Drawing.Size(34, 17)
        Me.lblStato.Text = "Stato"
        '
        'progressBar
        '
        Me.progressBar.Name = "progressBar"
        Me.progressBar.Size = New System.Drawing.Size(100, 16)
        '
        'ToolStripSplitButton1
        '
        Me.ToolStripSplitButton1.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.ToolStripSplitButton1.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.RiavviaToolStripMenuItem, Me.SospendiToolStripMenuItem, Me.InterrompiToolStripMenuItem, Me.AvviaToolStripMenuItem})
        Me.ToolStripSplitButton1.Image = CType(resources.GetObject("ToolStripSplitButton1.Image"), System.Drawing.Image)
        Me.ToolStripSplitButton1.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ToolStripSplitButton1.Name = "ToolStripSplitButton1"
        Me.ToolStripSplitButton1.Size = New System.Drawing.Size(118, 20)
        Me.ToolStripSplitButton1.Text = "Operazioni drivers"
        '
        'RiavviaToolStripMenuItem
        '
        Me.RiavviaToolStripMenuItem.Name = "RiavviaToolStripMenuItem"
        Me.RiavviaToolStripMenuItem.Size = New System.Drawing.Size(130, 22)
        Me.RiavviaToolStripMenuItem.Text = "Riavvia"
        '
        'SospendiToolStripMenuItem
        '
        Me.SospendiToolStripMenuItem.Name = "SospendiToolStripMenuItem"
        Me.SospendiToolStripMenuItem.Size = New System.Drawing.Size(130, 22)
        Me.SospendiToolStripMenuItem.Text = "Sospendi"
        '
        'InterrompiToolStripMenuItem
        '
        Me.InterrompiToolStripMenuItem.Name = "InterrompiToolStripMenuItem"
        Me.InterrompiToolStripMenuItem.Size = New System.Drawing.Size(130, 22)
        Me.InterrompiToolStripMenuItem.Text = "Interrompi"
        '
        'AvviaToolStripMenuItem
        '
        Me.AvviaToolStripMenuItem.Name = "AvviaToolStripMenuItem"
        Me.AvviaToolStripMenuItem.Size = New System.Drawing.Size(130, 22)
        Me.AvviaToolStripMenuItem.Text = "Avvia"
        '
        'lblNumeroDrivers
        '
        Me.lblNumeroDrivers.Name = "lblNumeroDrivers"
        Me.lblNumeroDrivers.Size = New System.Drawing.Size(88, 17)
        Me.lblNumeroDrivers.Text = "Driver totali = 0"
        '
        'lblInfo
        '
        Me.lblInfo.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblInfo.ForeColor = System.Drawing.Color.RoyalBlue
        Me.lblInfo.Name = "lblInfo"
        Me.lblInfo.Size = New System.Drawing.Size(54, 17)
        Me.lblInfo.Text = "Info su..."
        '
        'Form1
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(753, 406)
        Me.Controls.Add(Me.StatusStrip1)
        Me.Controls.Add(Me.listaDrivers)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Name = "Form1"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Drivers Info"
        Me.StatusStrip1.ResumeLayout(False)
        Me.StatusStrip1.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents ServiceController1 As System.ServiceProcess.ServiceController
    Friend WithEvents listaDrivers As System.Windows.Forms.ListView
    Friend WithEvents StatusStrip1 As System.Windows.Forms.StatusStrip
    Friend WithEvents lblStato As System.Windows.Forms.ToolStripStatusLabel
    Friend WithEvents progressBar As System.Windows.Forms.ToolStripProgressBar
    Friend WithEvents ToolStripSplitButton1 As System.Windows.Forms.ToolStripSplitButton
    Friend WithEvents SospendiToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents InterrompiToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents AvviaToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents lblNumeroDrivers As System.Windows.Forms.ToolStripStatusLabel
    Friend WithEvents RiavviaToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents lblInfo As System.Windows.Forms.ToolStripStatusLabel

End Class
