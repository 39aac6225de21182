<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()>
Partial Class frmMain
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()>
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
    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponent()
        Me.btnClose = New System.Windows.Forms.Button()
        Me.btnUnInstall = New System.Windows.Forms.Button()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.btnInstall = New System.Windows.Forms.Button()
        Me.pbImage_1 = New System.Windows.Forms.PictureBox()
        Me.pbImage_5 = New System.Windows.Forms.PictureBox()
        Me.pbImage_2 = New System.Windows.Forms.PictureBox()
        Me.pbImage_6 = New System.Windows.Forms.PictureBox()
        Me.pbImage_3 = New System.Windows.Forms.PictureBox()
        Me.pbImage_7 = New System.Windows.Forms.PictureBox()
        Me.pbImage_4 = New System.Windows.Forms.PictureBox()
        Me.pbImage_8 = New System.Windows.Forms.PictureBox()
        CType(Me.pbImage_1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.pbImage_5, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.pbImage_2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.pbImage_6, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.pbImage_3, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.pbImage_7, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.pbImage_4, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.pbImage_8, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'btnClose
        '
        Me.btnClose.Location = New System.Drawing.Point(278, 122)
        Me.btnClose.Name = "btnClose"
        Me.btnClose.Size = New System.Drawing.Size(75, 27)
        Me.btnClose.TabIndex = 0
        Me.btnClose.Text = "Close"
        Me.btnClose.UseVisualStyleBackColor = True
        '
        'btnUnInstall
        '
        Me.btnUnInstall.Location = New System.Drawing.Point(197, 122)
        Me.btnUnInstall.Name = "btnUnInstall"
        Me.btnUnInstall.Size = New System.Drawing.Size(75, 27)
        Me.btnUnInstall.TabIndex = 0
        Me.btnUnInstall.Text = "Uninstall"
        Me.btnUnInstall.UseVisualStyleBackColor = True
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Font = New System.Drawing.Font("Tahoma", 12.25!, System.Drawing.FontStyle.Bold)
        Me.Label1.Location = New System.Drawing.Point(48, 9)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(373, 21)
        Me.Label1.TabIndex = 1
        Me.Label1.Text = "TelvaLin Windows Shell Extension Installer"
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(13, 47)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(329, 48)
        Me.Label2.TabIndex = 1
        Me.Label2.Text = "To install the TelvaLin Handy Tools press ""Install""" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "To remove it from wind" &
    "ows shell menu press ""Uninstall"""
        '
        'btnInstall
        '
        Me.btnInstall.Location = New System.Drawing.Point(116, 122)
        Me.btnInstall.Name = "btnInstall"
        Me.btnInstall.Size = New System.Drawing.Size(75, 27)
        Me.btnInstall.TabIndex = 0
        Me.btnInstall.Text = "Install"
        Me.btnInstall.UseVisualStyleBackColor = True
        '
        'pbImage_1
        '
        Me.pbImage_1.Location = New System.Drawing.Point(342, 43)
        Me.pbImage_1.Name = "pbImage_1"
        Me.pbImage_1.Size = New System.Drawing.Size(24, 24)
        Me.pbImage_1.TabIndex = 2
        Me.pbImage_1.TabStop = False
        '
        'pbImage_5
        '
        Me.pbImage_5.Location = New System.Drawing.Point(342, 75)
        Me.pbImage_5.Name = "pbImage_5"
        Me.pbImage_5.Size = New System.Drawing.Size(24, 24)
        Me.pbImage_5.TabIndex = 2
        Me.pbImage_5.TabStop = False
        '
        'pbImage_2
        '
        Me.pbImage_2.Location = New System.Drawing.Point(372, 43)
        Me.pbImage_2.Name = "pbImage_2"
        Me.pbImage_2.Size = New System.Drawing.Size(24, 24)
        Me.pbImage_2.TabIndex = 2
        Me.pbImage_2.TabStop = False
        '
        'pbImage_6
        '
        Me.pbImage_6.Location = New System.Drawing.Point(372, 75)
        Me.pbImage_6.Name = "pbImage_6"
        Me.pbImage_6.Size = New System.Drawing.Size(24, 24)
        Me.pbImage_6.TabIndex = 2
        Me.pbImage_6.TabStop = False
        '
        'pbImage_3
        '
        Me.pbImage_3.Location = New System.Drawing.Point(402, 43)
        Me.pbImage_3.Name = "pbImage_3"
        Me.pbImage_3.Size = New System.Drawing.Size(24, 24)
        Me.pbImage_3.TabIndex = 2
        Me.pbImage_3.TabStop = False
        '
        'pbImage_7
        '
        Me.pbImage_7.Location = New System.Drawing.Point(402, 75)
        Me.pbImage_7.Name = "pbImage_7"
        Me.pbImage_7.Size = New System.Drawing.Size(24, 24)
        Me.pbImage_7.TabIndex = 2
        Me.pbImage_7.TabStop = False
        '
        'pbImage_4
        '
        Me.pbImage_4.Location = New System.Drawing.Point(432, 43)
        Me.pbImage_4.Name = "pbImage_4"
        Me.pbImage_4.Size = New System.Drawing.Size(24, 24)
        Me.pbImage_4.TabIndex = 2
        Me.pbImage_4.TabStop = False
        '
        'pbImage_8
        '
        Me.pbImage_8.Location = New System.Drawing.Point(432, 75)
        Me.pbImage_8.Name = "pbImage_8"
        Me.pbImage_8.Size = New System.Drawing.Size(24, 24)
        Me.pbImage_8.TabIndex = 2
        Me.pbImage_8.TabStop = False
        '
        'frmMain
        '
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.None
        Me.ClientSize = New System.Drawing.Size(468, 161)
        Me.Controls.Add(Me.pbImage_8)
        Me.Controls.Add(Me.pbImage_7)
        Me.Controls.Add(Me.pbImage_6)
        Me.Controls.Add(Me.pbImage_5)
        Me.Controls.Add(Me.pbImage_4)
        Me.Controls.Add(Me.pbImage_3)
        Me.Controls.Add(Me.pbImage_2)
        Me.Controls.Add(Me.pbImage_1)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.btnInstall)
        Me.Controls.Add(Me.btnUnInstall)
        Me.Controls.Add(Me.btnClose)
        Me.Font = New System.Drawing.Font("Tahoma", 9.75!)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmMain"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Shell Integration"
        CType(Me.pbImage_1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.pbImage_5, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.pbImage_2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.pbImage_6, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.pbImage_3, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.pbImage_7, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.pbImage_4, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.pbImage_8, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

    Friend WithEvents btnClose As Button
    Friend WithEvents btnUnInstall As Button
    Friend WithEvents Label1 As Label
    Friend WithEvents Label2 As Label
    Friend WithEvents btnInstall As Button
    Friend WithEvents pbImage_1 As PictureBox
    Friend WithEvents pbImage_5 As PictureBox
    Friend WithEvents pbImage_2 As PictureBox
    Friend WithEvents pbImage_6 As PictureBox
    Friend WithEvents pbImage_3 As PictureBox
    Friend WithEvents pbImage_7 As PictureBox
    Friend WithEvents pbImage_4 As PictureBox
    Friend WithEvents pbImage_8 As PictureBox
End Class
