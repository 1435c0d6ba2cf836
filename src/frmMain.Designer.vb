<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> Partial Class frmMain
    Inherits System.Windows.Forms.Form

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
        Me.cmdDeleteTextObject = New System.Windows.Forms.Button
        Me.cmdSendString = New System.Windows.Forms.Button
        Me.txtInput = New System.Windows.Forms.TextBox
        Me.cmdCreateTextObject = New System.Windows.Forms.Button
        Me.SuspendLayout()
        '
        'cmdDeleteTextObject
        '
        Me.cmdDeleteTextObject.BackColor = System.Drawing.SystemColors.Control
        Me.cmdDeleteTextObject.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmdDeleteTextObject.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdDeleteTextObject.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdDeleteTextObject.Location = New System.Drawing.Point(186, 69)
        Me.cmdDeleteTextObject.Name = "cmdDeleteTextObject"
        Me.cmdDeleteTextObject.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmdDeleteTextObject.Size = New System.Drawing.Size(105, 43)
        Me.cmdDeleteTextObject.TabIndex = 7
        Me.cmdDeleteTextObject.Text = "Delete Text Object"
        Me.cmdDeleteTextObject.UseVisualStyleBackColor = False
        '
        'cmdSendString
        '
        Me.cmdSendString.BackColor = System.Drawing.SystemColors.Control
        Me.cmdSendString.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmdSendString.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdSendString.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdSendString.Location = New System.Drawing.Point(231, 21)
        Me.cmdSendString.Name = "cmdSendString"
        Me.cmdSendString.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmdSendString.Size = New System.Drawing.Size(80, 26)
        Me.cmdSendString.TabIndex = 6
        Me.cmdSendString.Text = "Send Text"
        Me.cmdSendString.UseVisualStyleBackColor = False
        '
        'txtInput
        '
        Me.txtInput.AcceptsReturn = True
        Me.txtInput.AutoSize = False
        Me.txtInput.BackColor = System.Drawing.SystemColors.Window
        Me.txtInput.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtInput.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtInput.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtInput.Location = New System.Drawing.Point(15, 21)
        Me.txtInput.MaxLength = 0
        Me.txtInput.Name = "txtInput"
        Me.txtInput.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtInput.Size = New System.Drawing.Size(206, 24)
        Me.txtInput.TabIndex = 5
        Me.txtInput.Text = "/echo Test\n"
        '
        'cmdCreateTextObject
        '
        Me.cmdCreateTextObject.BackColor = System.Drawing.SystemColors.Control
        Me.cmdCreateTextObject.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmdCreateTextObject.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdCreateTextObject.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdCreateTextObject.Location = New System.Drawing.Point(24, 69)
        Me.cmdCreateTextObject.Name = "cmdCreateTextObject"
        Me.cmdCreateTextObject.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmdCreateTextObject.Size = New System.Drawing.Size(105, 43)
        Me.cmdCreateTextObject.TabIndex = 4
        Me.cmdCreateTextObject.Text = "Create Text Object"
        Me.cmdCreateTextObject.UseVisualStyleBackColor = False
        '
        'frmMain
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(327, 133)
        Me.Controls.Add(Me.cmdDeleteTextObject)
        Me.Controls.Add(Me.cmdSendString)
        Me.Controls.Add(Me.txtInput)
        Me.Controls.Add(Me.cmdCreateTextObject)
        Me.Name = "frmMain"
        Me.Text = "Windower Helper Demo"
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents cmdDeleteTextObject As System.Windows.Forms.Button
    Friend WithEvents cmdSendString As System.Windows.Forms.Button
    Friend WithEvents txtInput As System.Windows.Forms.TextBox
    Friend WithEvents cmdCreateTextObject As System.Windows.Forms.Button
End Class
