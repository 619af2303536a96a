<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frm_Config
    Inherits System.Windows.Forms.Form

    'Das Formular überschreibt den Löschvorgang, um die Komponentenliste zu bereinigen.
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

    'Wird vom Windows Form-Designer benötigt.
    Private components As System.ComponentModel.IContainer

    'Hinweis: Die folgende Prozedur ist für den Windows Form-Designer erforderlich.
    'Das Bearbeiten ist mit dem Windows Form-Designer möglich.  
    'Das Bearbeiten mit dem Code-Editor ist nicht möglich.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frm_Config))
        Me.txt_Ausgang_1 = New System.Windows.Forms.TextBox
        Me.txt_Ausgang_2 = New System.Windows.Forms.TextBox
        Me.txt_Ausgang_3 = New System.Windows.Forms.TextBox
        Me.txt_Ausgang_6 = New System.Windows.Forms.TextBox
        Me.txt_Ausgang_5 = New System.Windows.Forms.TextBox
        Me.txt_Ausgang_4 = New System.Windows.Forms.TextBox
        Me.txt_Ausgang_8 = New System.Windows.Forms.TextBox
        Me.txt_Ausgang_7 = New System.Windows.Forms.TextBox
        Me.cmd_Import = New System.Windows.Forms.Button
        Me.cmd_Export = New System.Windows.Forms.Button
        Me.cmd_Default = New System.Windows.Forms.Button
        Me.cmd_OK = New System.Windows.Forms.Button
        Me.cmd_Cancel = New System.Windows.Forms.Button
        Me.lbl_Ausgang_1 = New System.Windows.Forms.Label
        Me.lbl_Ausgang_2 = New System.Windows.Forms.Label
        Me.lbl_Ausgang_3 = New System.Windows.Forms.Label
        Me.lbl_Ausgang_4 = New System.Windows.Forms.Label
        Me.lbl_Ausgang_5 = New System.Windows.Forms.Label
        Me.lbl_Ausgang_6 = New System.Windows.Forms.Label
        Me.lbl_Ausgang_7 = New System.Windows.Forms.Label
        Me.lbl_Ausgang_8 = New System.Windows.Forms.Label
        Me.SuspendLayout()
        '
        'txt_Ausgang_1
        '
        Me.txt_Ausgang_1.Location = New System.Drawing.Point(141, 7)
        Me.txt_Ausgang_1.Name = "txt_Ausgang_1"
        Me.txt_Ausgang_1.Size = New System.Drawing.Size(100, 20)
        Me.txt_Ausgang_1.TabIndex = 0
        '
        'txt_Ausgang_2
        '
        Me.txt_Ausgang_2.Location = New System.Drawing.Point(141, 33)
        Me.txt_Ausgang_2.Name = "txt_Ausgang_2"
        Me.txt_Ausgang_2.Size = New System.Drawing.Size(100, 20)
        Me.txt_Ausgang_2.TabIndex = 1
        '
        'txt_Ausgang_3
        '
        Me.txt_Ausgang_3.Location = New System.Drawing.Point(141, 59)
        Me.txt_Ausgang_3.Name = "txt_Ausgang_3"
        Me.txt_Ausgang_3.Size = New System.Drawing.Size(100, 20)
        Me.txt_Ausgang_3.TabIndex = 2
        '
        'txt_Ausgang_6
        '
        Me.txt_Ausgang_6.Location = New System.Drawing.Point(141, 137)
        Me.txt_Ausgang_6.Name = "txt_Ausgang_6"
        Me.txt_Ausgang_6.Size = New System.Drawing.Size(100, 20)
        Me.txt_Ausgang_6.TabIndex = 5
        '
        'txt_Ausgang_5
        '
        Me.txt_Ausgang_5.Location = New System.Drawing.Point(141, 111)
        Me.txt_Ausgang_5.Name = "txt_Ausgang_5"
        Me.txt_Ausgang_5.Size = New System.Drawing.Size(100, 20)
        Me.txt_Ausgang_5.TabIndex = 4
        '
        'txt_Ausgang_4
        '
        Me.txt_Ausgang_4.Location = New System.Drawing.Point(141, 85)
        Me.txt_Ausgang_4.Name = "txt_Ausgang_4"
        Me.txt_Ausgang_4.Size = New System.Drawing.Size(100, 20)
        Me.txt_Ausgang_4.TabIndex = 3
        '
        'txt_Ausgang_8
        '
        Me.txt_Ausgang_8.Location = New System.Drawing.Point(141, 189)
        Me.txt_Ausgang_8.Name = "txt_Ausgang_8"
        Me.txt_Ausgang_8.Size = New System.Drawing.Size(100, 20)
        Me.txt_Ausgang_8.TabIndex = 7
        '
        'txt_Ausgang_7
        '
        Me.txt_Ausgang_7.Location = New System.Drawing.Point(141, 163)
        Me.txt_Ausgang_7.Name = "txt_Ausgang_7"
        Me.txt_Ausgang_7.Size = New System.Drawing.Size(100, 20)
        Me.txt_Ausgang_7.TabIndex = 6
        '
        'cmd_Import
        '
        Me.cmd_Import.Location = New System.Drawing.Point(247, 157)
        Me.cmd_Import.Name = "cmd_Import"
        Me.cmd_Import.Size = New System.Drawing.Size(99, 23)
        Me.cmd_Import.TabIndex = 10
        Me.cmd_Import.Text = "&Import"
        Me.cmd_Import.UseVisualStyleBackColor = True
        '
        'cmd_Export
        '
        Me.cmd_Export.Location = New System.Drawing.Point(247, 186)
        Me.cmd_Export.Name = "cmd_Export"
        Me.cmd_Export.Size = New System.Drawing.Size(99, 23)
        Me.cmd_Export.TabIndex = 11
        Me.cmd_Export.Text = "&Export"
        Me.cmd_Export.UseVisualStyleBackColor = True
        '
        'cmd_Default
        '
        Me.cmd_Default.Location = New System.Drawing.Point(37, 227)
        Me.cmd_Default.Name = "cmd_Default"
        Me.cmd_Default.Size = New System.Drawing.Size(99, 23)
        Me.cmd_Default.TabIndex = 12
        Me.cmd_Default.Text = "&Werkseinstellung"
        Me.cmd_Default.UseVisualStyleBackColor = True
        '
        'cmd_OK
        '
        Me.cmd_OK.Location = New System.Drawing.Point(247, 227)
        Me.cmd_OK.Name = "cmd_OK"
        Me.cmd_OK.Size = New System.Drawing.Size(99, 23)
        Me.cmd_OK.TabIndex = 14
        Me.cmd_OK.Text = "&OK"
        Me.cmd_OK.UseVisualStyleBackColor = True
        '
        'cmd_Cancel
        '
        Me.cmd_Cancel.Location = New System.Drawing.Point(142, 227)
        Me.cmd_Cancel.Name = "cmd_Cancel"
        Me.cmd_Cancel.Size = New System.Drawing.Size(99, 23)
        Me.cmd_Cancel.TabIndex = 13
        Me.cmd_Cancel.Text = "&Abbrechen"
        Me.cmd_Cancel.UseVisualStyleBackColor = True
        '
        'lbl_Ausgang_1
        '
        Me.lbl_Ausgang_1.AutoSize = True
        Me.lbl_Ausgang_1.Location = New System.Drawing.Point(51, 14)
        Me.lbl_Ausgang_1.Name = "lbl_Ausgang_1"
        Me.lbl_Ausgang_1.Size = New System.Drawing.Size(75, 13)
        Me.lbl_Ausgang_1.TabIndex = 0
        Me.lbl_Ausgang_1.Text = "Ausgang Nr. 1"
        '
        'lbl_Ausgang_2
        '
        Me.lbl_Ausgang_2.AutoSize = True
        Me.lbl_Ausgang_2.Location = New System.Drawing.Point(51, 40)
        Me.lbl_Ausgang_2.Name = "lbl_Ausgang_2"
        Me.lbl_Ausgang_2.Size = New System.Drawing.Size(75, 13)
        Me.lbl_Ausgang_2.TabIndex = 0
        Me.lbl_Ausgang_2.Text = "Ausgang Nr. 2"
        '
        'lbl_Ausgang_3
        '
        Me.lbl_Ausgang_3.AutoSize = True
        Me.lbl_Ausgang_3.Location = New System.Drawing.Point(51, 66)
        Me.lbl_Ausgang_3.Name = "lbl_Ausgang_3"
        Me.lbl_Ausgang_3.Size = New System.Drawing.Size(75, 13)
        Me.lbl_Ausgang_3.TabIndex = 0
        Me.lbl_Ausgang_3.Text = "Ausgang Nr. 3"
        '
        'lbl_Ausgang_4
        '
        Me.lbl_Ausgang_4.AutoSize = True
        Me.lbl_Ausgang_4.Location = New System.Drawing.Point(51, 92)
        Me.lbl_Ausgang_4.Name = "lbl_Ausgang_4"
        Me.lbl_Ausgang_4.Size = New System.Drawing.Size(75, 13)
        Me.lbl_Ausgang_4.TabIndex = 0
        Me.lbl_Ausgang_4.Text = "Ausgang Nr. 4"
        '
        'lbl_Ausgang_5
        '
        Me.lbl_Ausgang_5.AutoSize = True
        Me.lbl_Ausgang_5.Location = New System.Drawing.Point(51, 118)
        Me.lbl_Ausgang_5.Name = "lbl_Ausgang_5"
        Me.lbl_Ausgang_5.Size = New System.Drawing.Size(75, 13)
        Me.lbl_Ausgang_5.TabIndex = 0
        Me.lbl_Ausgang_5.Text = "Ausgang Nr. 5"
        '
        'lbl_Ausgang_6
        '
        Me.lbl_Ausgang_6.AutoSize = True
        Me.lbl_Ausgang_6.Location = New System.Drawing.Point(51, 144)
        Me.lbl_Ausgang_6.Name = "lbl_Ausgang_6"
        Me.lbl_Ausgang_6.Size = New System.Drawing.Size(75, 13)
        Me.lbl_Ausgang_6.TabIndex = 0
        Me.lbl_Ausgang_6.Text = "Ausgang Nr. 6"
        '
        'lbl_Ausgang_7
        '
        Me.lbl_Ausgang_7.AutoSize = True
        Me.lbl_Ausgang_7.Location = New System.Drawing.Point(51, 170)
        Me.lbl_Ausgang_7.Name = "lbl_Ausgang_7"
        Me.lbl_Ausgang_7.Size = New System.Drawing.Size(75, 13)
        Me.lbl_Ausgang_7.TabIndex = 0
        Me.lbl_Ausgang_7.Text = "Ausgang Nr. 7"
        '
        'lbl_Ausgang_8
        '
        Me.lbl_Ausgang_8.AutoSize = True
        Me.lbl_Ausgang_8.Location = New System.Drawing.Point(51, 196)
        Me.lbl_Ausgang_8.Name = "lbl_Ausgang_8"
        Me.lbl_Ausgang_8.Size = New System.Drawing.Size(75, 13)
        Me.lbl_Ausgang_8.TabIndex = 0
        Me.lbl_Ausgang_8.Text = "Ausgang Nr. 8"
        '
        'frm_Config
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(384, 262)
        Me.Controls.Add(Me.lbl_Ausgang_8)
        Me.Controls.Add(Me.lbl_Ausgang_7)
        Me.Controls.Add(Me.lbl_Ausgang_6)
        Me.Controls.Add(Me.lbl_Ausgang_5)
        Me.Controls.Add(Me.lbl_Ausgang_4)
        Me.Controls.Add(Me.lbl_Ausgang_3)
        Me.Controls.Add(Me.lbl_Ausgang_2)
        Me.Controls.Add(Me.lbl_Ausgang_1)
        Me.Controls.Add(Me.cmd_Cancel)
        Me.Controls.Add(Me.cmd_OK)
        Me.Controls.Add(Me.cmd_Default)
        Me.Controls.Add(Me.cmd_Export)
        Me.Controls.Add(Me.cmd_Import)
        Me.Controls.Add(Me.txt_Ausgang_1)
        Me.Controls.Add(Me.txt_Ausgang_7)
        Me.Controls.Add(Me.txt_Ausgang_6)
        Me.Controls.Add(Me.txt_Ausgang_5)
        Me.Controls.Add(Me.txt_Ausgang_4)
        Me.Controls.Add(Me.txt_Ausgang_3)
        Me.Controls.Add(Me.txt_Ausgang_2)
        Me.Controls.Add(Me.txt_Ausgang_8)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.KeyPreview = True
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frm_Config"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Konfiguration PC Control"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents txt_Ausgang_1 As System.Windows.Forms.TextBox
    Friend WithEvents txt_Ausgang_2 As System.Windows.Forms.TextBox
    Friend WithEvents txt_Ausgang_3 As System.Windows.Forms.TextBox
    Friend WithEvents txt_Ausgang_6 As System.Windows.Forms.TextBox
    Friend WithEvents txt_Ausgang_5 As System.Windows.Forms.TextBox
    Friend WithEvents txt_Ausgang_4 As System.Windows.Forms.TextBox
    Friend WithEvents txt_Ausgang_8 As System.Windows.Forms.TextBox
    Friend WithEvents txt_Ausgang_7 As System.Windows.Forms.TextBox
    Friend WithEvents cmd_Import As System.Windows.Forms.Button
    Friend WithEvents cmd_Export As System.Windows.Forms.Button
    Friend WithEvents cmd_Default As System.Windows.Forms.Button
    Friend WithEvents cmd_OK As System.Windows.Forms.Button
    Friend WithEvents cmd_Cancel As System.Windows.Forms.Button
    Friend WithEvents lbl_Ausgang_1 As System.Windows.Forms.Label
    Friend WithEvents lbl_Ausgang_2 As System.Windows.Forms.Label
    Friend WithEvents lbl_Ausgang_3 As System.Windows.Forms.Label
    Friend WithEvents lbl_Ausgang_4 As System.Windows.Forms.Label
    Friend WithEvents lbl_Ausgang_5 As System.Windows.Forms.Label
    Friend WithEvents lbl_Ausgang_6 As System.Windows.Forms.Label
    Friend WithEvents lbl_Ausgang_7 As System.Windows.Forms.Label
    Friend WithEvents lbl_Ausgang_8 As System.Windows.Forms.Label
End Class
