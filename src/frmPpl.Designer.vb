<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmPpl
    Inherits System.Windows.Forms.Form

    'Form remplace la méthode Dispose pour nettoyer la liste des composants.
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

    'Requise par le Concepteur Windows Form
    Private components As System.ComponentModel.IContainer

    'REMARQUE : la procédure suivante est requise par le Concepteur Windows Form
    'Elle peut être modifiée à l'aide du Concepteur Windows Form.  
    'Ne la modifiez pas à l'aide de l'éditeur de code.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmPpl))
        Me.Timer1 = New System.Windows.Forms.Timer(Me.components)
        Me.btArrêterlapplication = New System.Windows.Forms.Button()
        Me.lblMessage = New System.Windows.Forms.Label()
        Me.NotifyIcon1 = New System.Windows.Forms.NotifyIcon(Me.components)
        Me.ContextMenuStrip1 = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.QuitterToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.AgrandirToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.lblInfo1 = New System.Windows.Forms.Label()
        Me.lblInfo3 = New System.Windows.Forms.Label()
        Me.Timer2 = New System.Windows.Forms.Timer(Me.components)
        Me.btMasquer = New System.Windows.Forms.Button()
        Me.ListBox2 = New System.Windows.Forms.ListBox()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.lblInfo2 = New System.Windows.Forms.Label()
        Me.lblMessage2 = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.lblDosslog = New System.Windows.Forms.Label()
        Me.btChercherDossierLog = New System.Windows.Forms.Button()
        Me.btEffacerDossLog = New System.Windows.Forms.Button()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.btEffacerProcessus1 = New System.Windows.Forms.Button()
        Me.btEffacerProcessus2 = New System.Windows.Forms.Button()
        Me.btChercherProcessus1 = New System.Windows.Forms.Button()
        Me.btChercherProcessus2 = New System.Windows.Forms.Button()
        Me.lblfProcessus1 = New System.Windows.Forms.Label()
        Me.lblfProcessus2 = New System.Windows.Forms.Label()
        Me.CheckBox1 = New System.Windows.Forms.CheckBox()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.btEffacerProcessus3 = New System.Windows.Forms.Button()
        Me.btChercherProcessus3 = New System.Windows.Forms.Button()
        Me.lblfProcessus3 = New System.Windows.Forms.Label()
        Me.btActiverLeGardien = New System.Windows.Forms.Button()
        Me.FolderBrowserDialog1 = New System.Windows.Forms.FolderBrowserDialog()
        Me.OpenFileDialog1 = New System.Windows.Forms.OpenFileDialog()
        Me.ContextMenuStrip1.SuspendLayout()
        Me.SuspendLayout()
        '
        'Timer1
        '
        Me.Timer1.Interval = 1000
        '
        'btArrêterlapplication
        '
        Me.btArrêterlapplication.Location = New System.Drawing.Point(5, 608)
        Me.btArrêterlapplication.Name = "btArrêterlapplication"
        Me.btArrêterlapplication.Size = New System.Drawing.Size(134, 46)
        Me.btArrêterlapplication.TabIndex = 2
        Me.btArrêterlapplication.Text = "Arrêter l'application"
        Me.btArrêterlapplication.UseVisualStyleBackColor = True
        '
        'lblMessage
        '
        Me.lblMessage.AutoSize = True
        Me.lblMessage.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblMessage.ForeColor = System.Drawing.Color.Red
        Me.lblMessage.Location = New System.Drawing.Point(2, 22)
        Me.lblMessage.Name = "lblMessage"
        Me.lblMessage.Size = New System.Drawing.Size(89, 16)
        Me.lblMessage.TabIndex = 3
        Me.lblMessage.Text = "lblMessage"
        '
        'NotifyIcon1
        '
        Me.NotifyIcon1.ContextMenuStrip = Me.ContextMenuStrip1
        Me.NotifyIcon1.Icon = CType(resources.GetObject("NotifyIcon1.Icon"), System.Drawing.Icon)
        Me.NotifyIcon1.Text = "Gardin OpenVPN"
        '
        'ContextMenuStrip1
        '
        Me.ContextMenuStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.QuitterToolStripMenuItem, Me.AgrandirToolStripMenuItem})
        Me.ContextMenuStrip1.Name = "ContextMenuStrip1"
        Me.ContextMenuStrip1.Size = New System.Drawing.Size(121, 48)
        '
        'QuitterToolStripMenuItem
        '
        Me.QuitterToolStripMenuItem.Name = "QuitterToolStripMenuItem"
        Me.QuitterToolStripMenuItem.Size = New System.Drawing.Size(120, 22)
        Me.QuitterToolStripMenuItem.Text = "Quitter"
        '
        'AgrandirToolStripMenuItem
        '
        Me.AgrandirToolStripMenuItem.Name = "AgrandirToolStripMenuItem"
        Me.AgrandirToolStripMenuItem.Size = New System.Drawing.Size(120, 22)
        Me.AgrandirToolStripMenuItem.Text = "Agrandir"
        '
        'lblInfo1
        '
        Me.lblInfo1.AutoSize = True
        Me.lblInfo1.Location = New System.Drawing.Point(12, 118)
        Me.lblInfo1.Name = "lblInfo1"
        Me.lblInfo1.Size = New System.Drawing.Size(41, 13)
        Me.lblInfo1.TabIndex = 4
        Me.lblInfo1.Text = "lblInfo1"
        '
        'lblInfo3
        '
        Me.lblInfo3.AutoSize = True
        Me.lblInfo3.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblInfo3.Location = New System.Drawing.Point(551, 22)
        Me.lblInfo3.Name = "lblInfo3"
        Me.lblInfo3.Size = New System.Drawing.Size(50, 16)
        Me.lblInfo3.TabIndex = 10
        Me.lblInfo3.Text = "lblInfo3"
        '
        'Timer2
        '
        Me.Timer2.Interval = 3000
        '
        'btMasquer
        '
        Me.btMasquer.Location = New System.Drawing.Point(156, 608)
        Me.btMasquer.Name = "btMasquer"
        Me.btMasquer.Size = New System.Drawing.Size(130, 46)
        Me.btMasquer.TabIndex = 11
        Me.btMasquer.Text = "Masquer"
        Me.btMasquer.UseVisualStyleBackColor = True
        '
        'ListBox2
        '
        Me.ListBox2.FormattingEnabled = True
        Me.ListBox2.Location = New System.Drawing.Point(554, 144)
        Me.ListBox2.Name = "ListBox2"
        Me.ListBox2.Size = New System.Drawing.Size(459, 472)
        Me.ListBox2.TabIndex = 14
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(551, 128)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(90, 13)
        Me.Label1.TabIndex = 15
        Me.Label1.Text = "Rapport d'activité"
        '
        'lblInfo2
        '
        Me.lblInfo2.AutoSize = True
        Me.lblInfo2.Location = New System.Drawing.Point(9, 260)
        Me.lblInfo2.Name = "lblInfo2"
        Me.lblInfo2.Size = New System.Drawing.Size(41, 13)
        Me.lblInfo2.TabIndex = 16
        Me.lblInfo2.Text = "lblInfo2"
        '
        'lblMessage2
        '
        Me.lblMessage2.AutoSize = True
        Me.lblMessage2.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblMessage2.ForeColor = System.Drawing.Color.Red
        Me.lblMessage2.Location = New System.Drawing.Point(2, 66)
        Me.lblMessage2.Name = "lblMessage2"
        Me.lblMessage2.Size = New System.Drawing.Size(97, 16)
        Me.lblMessage2.TabIndex = 17
        Me.lblMessage2.Text = "lblMessage2"
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(551, 641)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(216, 13)
        Me.Label2.TabIndex = 19
        Me.Label2.Text = "La fréquence de contrôle est de 3 secondes"
        '
        'lblDosslog
        '
        Me.lblDosslog.AutoSize = True
        Me.lblDosslog.Location = New System.Drawing.Point(193, 198)
        Me.lblDosslog.Name = "lblDosslog"
        Me.lblDosslog.Size = New System.Drawing.Size(55, 13)
        Me.lblDosslog.TabIndex = 20
        Me.lblDosslog.Text = "lblDosslog"
        '
        'btChercherDossierLog
        '
        Me.btChercherDossierLog.Image = CType(resources.GetObject("btChercherDossierLog.Image"), System.Drawing.Image)
        Me.btChercherDossierLog.Location = New System.Drawing.Point(117, 193)
        Me.btChercherDossierLog.Name = "btChercherDossierLog"
        Me.btChercherDossierLog.Size = New System.Drawing.Size(52, 22)
        Me.btChercherDossierLog.TabIndex = 22
        Me.btChercherDossierLog.UseVisualStyleBackColor = True
        '
        'btEffacerDossLog
        '
        Me.btEffacerDossLog.Location = New System.Drawing.Point(12, 194)
        Me.btEffacerDossLog.Name = "btEffacerDossLog"
        Me.btEffacerDossLog.Size = New System.Drawing.Size(77, 21)
        Me.btEffacerDossLog.TabIndex = 23
        Me.btEffacerDossLog.Text = "Effacer"
        Me.btEffacerDossLog.UseVisualStyleBackColor = True
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label3.Location = New System.Drawing.Point(12, 175)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(88, 16)
        Me.Label3.TabIndex = 24
        Me.Label3.Text = "Dossier log"
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label4.Location = New System.Drawing.Point(10, 330)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(93, 16)
        Me.Label4.TabIndex = 25
        Me.Label4.Text = "Processus 1"
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label5.Location = New System.Drawing.Point(12, 392)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(93, 16)
        Me.Label5.TabIndex = 26
        Me.Label5.Text = "Processus 2"
        '
        'btEffacerProcessus1
        '
        Me.btEffacerProcessus1.Location = New System.Drawing.Point(12, 349)
        Me.btEffacerProcessus1.Name = "btEffacerProcessus1"
        Me.btEffacerProcessus1.Size = New System.Drawing.Size(77, 21)
        Me.btEffacerProcessus1.TabIndex = 27
        Me.btEffacerProcessus1.Text = "Effacer"
        Me.btEffacerProcessus1.UseVisualStyleBackColor = True
        '
        'btEffacerProcessus2
        '
        Me.btEffacerProcessus2.Location = New System.Drawing.Point(14, 411)
        Me.btEffacerProcessus2.Name = "btEffacerProcessus2"
        Me.btEffacerProcessus2.Size = New System.Drawing.Size(77, 21)
        Me.btEffacerProcessus2.TabIndex = 28
        Me.btEffacerProcessus2.Text = "Effacer"
        Me.btEffacerProcessus2.UseVisualStyleBackColor = True
        '
        'btChercherProcessus1
        '
        Me.btChercherProcessus1.Image = CType(resources.GetObject("btChercherProcessus1.Image"), System.Drawing.Image)
        Me.btChercherProcessus1.Location = New System.Drawing.Point(117, 349)
        Me.btChercherProcessus1.Name = "btChercherProcessus1"
        Me.btChercherProcessus1.Size = New System.Drawing.Size(52, 22)
        Me.btChercherProcessus1.TabIndex = 29
        Me.btChercherProcessus1.UseVisualStyleBackColor = True
        '
        'btChercherProcessus2
        '
        Me.btChercherProcessus2.Image = CType(resources.GetObject("btChercherProcessus2.Image"), System.Drawing.Image)
        Me.btChercherProcessus2.Location = New System.Drawing.Point(117, 411)
        Me.btChercherProcessus2.Name = "btChercherProcessus2"
        Me.btChercherProcessus2.Size = New System.Drawing.Size(52, 22)
        Me.btChercherProcessus2.TabIndex = 30
        Me.btChercherProcessus2.UseVisualStyleBackColor = True
        '
        'lblfProcessus1
        '
        Me.lblfProcessus1.AutoSize = True
        Me.lblfProcessus1.Location = New System.Drawing.Point(197, 350)
        Me.lblfProcessus1.Name = "lblfProcessus1"
        Me.lblfProcessus1.Size = New System.Drawing.Size(75, 13)
        Me.lblfProcessus1.TabIndex = 31
        Me.lblfProcessus1.Text = "lblfProcessus1"
        '
        'lblfProcessus2
        '
        Me.lblfProcessus2.AutoSize = True
        Me.lblfProcessus2.Location = New System.Drawing.Point(199, 417)
        Me.lblfProcessus2.Name = "lblfProcessus2"
        Me.lblfProcessus2.Size = New System.Drawing.Size(75, 13)
        Me.lblfProcessus2.TabIndex = 32
        Me.lblfProcessus2.Text = "lblfProcessus2"
        '
        'CheckBox1
        '
        Me.CheckBox1.AutoSize = True
        Me.CheckBox1.Location = New System.Drawing.Point(16, 553)
        Me.CheckBox1.Name = "CheckBox1"
        Me.CheckBox1.Size = New System.Drawing.Size(187, 17)
        Me.CheckBox1.TabIndex = 33
        Me.CheckBox1.Text = "Relancer les processus si possible"
        Me.CheckBox1.UseVisualStyleBackColor = True
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label6.Location = New System.Drawing.Point(13, 457)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(93, 16)
        Me.Label6.TabIndex = 34
        Me.Label6.Text = "Processus 3"
        '
        'btEffacerProcessus3
        '
        Me.btEffacerProcessus3.Location = New System.Drawing.Point(16, 476)
        Me.btEffacerProcessus3.Name = "btEffacerProcessus3"
        Me.btEffacerProcessus3.Size = New System.Drawing.Size(77, 20)
        Me.btEffacerProcessus3.TabIndex = 35
        Me.btEffacerProcessus3.Text = "Effacer"
        Me.btEffacerProcessus3.UseVisualStyleBackColor = True
        '
        'btChercherProcessus3
        '
        Me.btChercherProcessus3.Image = CType(resources.GetObject("btChercherProcessus3.Image"), System.Drawing.Image)
        Me.btChercherProcessus3.Location = New System.Drawing.Point(117, 476)
        Me.btChercherProcessus3.Name = "btChercherProcessus3"
        Me.btChercherProcessus3.Size = New System.Drawing.Size(52, 21)
        Me.btChercherProcessus3.TabIndex = 36
        Me.btChercherProcessus3.UseVisualStyleBackColor = True
        '
        'lblfProcessus3
        '
        Me.lblfProcessus3.AutoSize = True
        Me.lblfProcessus3.Location = New System.Drawing.Point(197, 484)
        Me.lblfProcessus3.Name = "lblfProcessus3"
        Me.lblfProcessus3.Size = New System.Drawing.Size(75, 13)
        Me.lblfProcessus3.TabIndex = 37
        Me.lblfProcessus3.Text = "lblfProcessus3"
        '
        'btActiverLeGardien
        '
        Me.btActiverLeGardien.Location = New System.Drawing.Point(314, 608)
        Me.btActiverLeGardien.Name = "btActiverLeGardien"
        Me.btActiverLeGardien.Size = New System.Drawing.Size(102, 46)
        Me.btActiverLeGardien.TabIndex = 38
        Me.btActiverLeGardien.Text = "Activer le Gardien"
        Me.btActiverLeGardien.UseVisualStyleBackColor = True
        '
        'OpenFileDialog1
        '
        Me.OpenFileDialog1.FileName = "OpenFileDialog1"
        '
        'frmPpl
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(1033, 689)
        Me.Controls.Add(Me.btActiverLeGardien)
        Me.Controls.Add(Me.lblfProcessus3)
        Me.Controls.Add(Me.btChercherProcessus3)
        Me.Controls.Add(Me.btEffacerProcessus3)
        Me.Controls.Add(Me.Label6)
        Me.Controls.Add(Me.CheckBox1)
        Me.Controls.Add(Me.lblfProcessus2)
        Me.Controls.Add(Me.lblfProcessus1)
        Me.Controls.Add(Me.btChercherProcessus2)
        Me.Controls.Add(Me.btChercherProcessus1)
        Me.Controls.Add(Me.btEffacerProcessus2)
        Me.Controls.Add(Me.btEffacerProcessus1)
        Me.Controls.Add(Me.Label5)
        Me.Controls.Add(Me.Label4)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.btEffacerDossLog)
        Me.Controls.Add(Me.btChercherDossierLog)
        Me.Controls.Add(Me.lblDosslog)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.lblMessage2)
        Me.Controls.Add(Me.lblInfo2)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.ListBox2)
        Me.Controls.Add(Me.btMasquer)
        Me.Controls.Add(Me.lblInfo3)
        Me.Controls.Add(Me.lblInfo1)
        Me.Controls.Add(Me.lblMessage)
        Me.Controls.Add(Me.btArrêterlapplication)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Name = "frmPpl"
        Me.Text = "Gardien OpenVPN"
        Me.ContextMenuStrip1.ResumeLayout(False)
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents Timer1 As Timer
    Friend WithEvents btArrêterlapplication As Button
    Friend WithEvents lblMessage As Label
    Friend WithEvents NotifyIcon1 As NotifyIcon
    Friend WithEvents lblInfo1 As Label
    Friend WithEvents lblInfo3 As Label
    Friend WithEvents Timer2 As Timer
    Friend WithEvents btMasquer As Button
    Friend WithEvents ListBox2 As ListBox
    Friend WithEvents Label1 As Label
    Friend WithEvents lblInfo2 As Label
    Friend WithEvents lblMessage2 As Label
    Friend WithEvents ContextMenuStrip1 As ContextMenuStrip
    Friend WithEvents QuitterToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents AgrandirToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents Label2 As Label
    Friend WithEvents lblDosslog As Label
    Friend WithEvents btChercherDossierLog As Button
    Friend WithEvents btEffacerDossLog As Button
    Friend WithEvents Label3 As Label
    Friend WithEvents Label4 As Label
    Friend WithEvents Label5 As Label
    Friend WithEvents btEffacerProcessus1 As Button
    Friend WithEvents btEffacerProcessus2 As Button
    Friend WithEvents btChercherProcessus1 As Button
    Friend WithEvents btChercherProcessus2 As Button
    Friend WithEvents lblfProcessus1 As Label
    Friend WithEvents lblfProcessus2 As Label
    Friend WithEvents CheckBox1 As CheckBox
    Friend WithEvents Label6 As Label
    Friend WithEvents btEffacerProcessus3 As Button
    Friend WithEvents btChercherProcessus3 As Button
    Friend WithEvents lblfProcessus3 As Label
    Friend WithEvents btActiverLeGardien As Button
    Friend WithEvents FolderBrowserDialog1 As FolderBrowserDialog
    Friend WithEvents OpenFileDialog1 As OpenFileDialog
End Class
