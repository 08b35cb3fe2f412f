<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FrmMain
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
        Me.lbl_uesquellpfad = New System.Windows.Forms.Label()
        Me.LblSourcePath = New System.Windows.Forms.Label()
        Me.BtnStart = New System.Windows.Forms.Button()
        Me.BtnConfig = New System.Windows.Forms.Button()
        Me.SuspendLayout()
        '
        'lbl_uesquellpfad
        '
        Me.lbl_uesquellpfad.AutoSize = True
        Me.lbl_uesquellpfad.Location = New System.Drawing.Point(7, 9)
        Me.lbl_uesquellpfad.Name = "lbl_uesquellpfad"
        Me.lbl_uesquellpfad.Size = New System.Drawing.Size(55, 13)
        Me.lbl_uesquellpfad.TabIndex = 3
        Me.lbl_uesquellpfad.Text = "Quellpfad:"
        '
        'LblSourcePath
        '
        Me.LblSourcePath.BackColor = System.Drawing.SystemColors.Window
        Me.LblSourcePath.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.LblSourcePath.ForeColor = System.Drawing.SystemColors.WindowText
        Me.LblSourcePath.Location = New System.Drawing.Point(7, 25)
        Me.LblSourcePath.Name = "LblSourcePath"
        Me.LblSourcePath.Padding = New System.Windows.Forms.Padding(0, 3, 0, 0)
        Me.LblSourcePath.Size = New System.Drawing.Size(478, 20)
        Me.LblSourcePath.TabIndex = 2
        '
        'BtnStart
        '
        Me.BtnStart.Enabled = False
        Me.BtnStart.Location = New System.Drawing.Point(329, 55)
        Me.BtnStart.Name = "BtnStart"
        Me.BtnStart.Size = New System.Drawing.Size(75, 23)
        Me.BtnStart.TabIndex = 0
        Me.BtnStart.Text = "Start"
        Me.BtnStart.UseVisualStyleBackColor = True
        '
        'BtnConfig
        '
        Me.BtnConfig.Location = New System.Drawing.Point(410, 55)
        Me.BtnConfig.Name = "BtnConfig"
        Me.BtnConfig.Size = New System.Drawing.Size(75, 23)
        Me.BtnConfig.TabIndex = 1
        Me.BtnConfig.Text = "Konfiguration"
        Me.BtnConfig.UseVisualStyleBackColor = True
        '
        'FrmMain
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(492, 86)
        Me.Controls.Add(Me.BtnConfig)
        Me.Controls.Add(Me.BtnStart)
        Me.Controls.Add(Me.LblSourcePath)
        Me.Controls.Add(Me.lbl_uesquellpfad)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.Fixed3D
        Me.MaximizeBox = False
        Me.Name = "FrmMain"
        Me.Text = "Hauptfenster"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents lbl_uesquellpfad As System.Windows.Forms.Label
    Friend WithEvents LblSourcePath As System.Windows.Forms.Label
    Friend WithEvents BtnStart As System.Windows.Forms.Button
    Friend WithEvents BtnConfig As System.Windows.Forms.Button

End Class
