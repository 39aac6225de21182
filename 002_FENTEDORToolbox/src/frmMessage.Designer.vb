Imports DevExpress.Utils

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmMessage
    Inherits DevExpress.XtraEditors.XtraForm

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.tblButtons = New System.Windows.Forms.TableLayoutPanel()
        Me.btn00 = New DevExpress.XtraEditors.SimpleButton()
        Me.btn01 = New DevExpress.XtraEditors.SimpleButton()
        Me.btn02 = New DevExpress.XtraEditors.SimpleButton()
        Me.lblMessage = New DevExpress.XtraEditors.LabelControl()
        Me.tblButtons.SuspendLayout()
        Me.SuspendLayout()
        '
        'tblButtons
        '
        Me.tblButtons.ColumnCount = 5
        Me.tblButtons.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 50.0!))
        Me.tblButtons.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 120.0!))
        Me.tblButtons.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 120.0!))
        Me.tblButtons.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 120.0!))
        Me.tblButtons.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 50.0!))
        Me.tblButtons.Controls.Add(Me.btn00, 1, 0)
        Me.tblButtons.Controls.Add(Me.btn01, 2, 0)
        Me.tblButtons.Controls.Add(Me.btn02, 3, 0)
        Me.tblButtons.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.tblButtons.Location = New System.Drawing.Point(10, 66)
        Me.tblButtons.Name = "tblButtons"
        Me.tblButtons.RowCount = 1
        Me.tblButtons.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.tblButtons.Size = New System.Drawing.Size(503, 32)
        Me.tblButtons.TabIndex = 0
        '
        'btn00
        '
        Me.btn00.AllowFocus = False
        Me.btn00.Dock = System.Windows.Forms.DockStyle.Fill
        Me.btn00.Location = New System.Drawing.Point(74, 3)
        Me.btn00.Name = "btn00"
        Me.btn00.ShowFocusRectangle = DevExpress.Utils.DefaultBoolean.[False]
        Me.btn00.Size = New System.Drawing.Size(114, 26)
        Me.btn00.TabIndex = 0
        Me.btn00.Text = "SimpleButton1"
        '
        'btn01
        '
        Me.btn01.AllowFocus = False
        Me.btn01.Dock = System.Windows.Forms.DockStyle.Fill
        Me.btn01.Location = New System.Drawing.Point(194, 3)
        Me.btn01.Name = "btn01"
        Me.btn01.ShowFocusRectangle = DevExpress.Utils.DefaultBoolean.[False]
        Me.btn01.Size = New System.Drawing.Size(114, 26)
        Me.btn01.TabIndex = 0
        Me.btn01.Text = "SimpleButton1"
        '
        'btn02
        '
        Me.btn02.AllowFocus = False
        Me.btn02.Dock = System.Windows.Forms.DockStyle.Fill
        Me.btn02.Location = New System.Drawing.Point(314, 3)
        Me.btn02.Name = "btn02"
        Me.btn02.ShowFocusRectangle = DevExpress.Utils.DefaultBoolean.[False]
        Me.btn02.Size = New System.Drawing.Size(114, 26)
        Me.btn02.TabIndex = 0
        Me.btn02.Text = "SimpleButton1"
        '
        'lblMessage
        '
        Me.lblMessage.AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.Vertical
        Me.lblMessage.Dock = System.Windows.Forms.DockStyle.Top
        Me.lblMessage.Location = New System.Drawing.Point(10, 10)
        Me.lblMessage.Margin = New System.Windows.Forms.Padding(3, 3, 3, 30)
        Me.lblMessage.Name = "lblMessage"
        Me.lblMessage.Padding = New System.Windows.Forms.Padding(0, 0, 0, 10)
        Me.lblMessage.Size = New System.Drawing.Size(503, 23)
        Me.lblMessage.TabIndex = 1
        Me.lblMessage.Text = "LabelControl1"
        '
        'frmMessage
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.AutoSize = True
        Me.ClientSize = New System.Drawing.Size(523, 108)
        Me.Controls.Add(Me.lblMessage)
        Me.Controls.Add(Me.tblButtons)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.MinimumSize = New System.Drawing.Size(525, 142)
        Me.Name = "frmMessage"
        Me.Padding = New System.Windows.Forms.Padding(10)
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Message"
        Me.tblButtons.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub

    Friend WithEvents tblButtons As TableLayoutPanel
    Friend WithEvents lblMessage As DevExpress.XtraEditors.LabelControl
    Friend WithEvents btn00 As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents btn01 As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents btn02 As DevExpress.XtraEditors.SimpleButton
End Class
