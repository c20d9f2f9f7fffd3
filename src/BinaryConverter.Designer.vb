<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class BinaryConverter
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
        Me.btnStart = New System.Windows.Forms.Button()
        Me.btnInstr = New System.Windows.Forms.Button()
        Me.RadioBtnDecimal = New System.Windows.Forms.RadioButton()
        Me.RadioBtnBinary = New System.Windows.Forms.RadioButton()
        Me.txtInput = New System.Windows.Forms.TextBox()
        Me.lblEnter = New System.Windows.Forms.Label()
        Me.ListBoxResult = New System.Windows.Forms.ListBox()
        Me.btnClear = New System.Windows.Forms.Button()
        Me.SuspendLayout()
        '
        'btnStart
        '
        Me.btnStart.Location = New System.Drawing.Point(199, 98)
        Me.btnStart.Name = "btnStart"
        Me.btnStart.Size = New System.Drawing.Size(114, 32)
        Me.btnStart.TabIndex = 0
        Me.btnStart.Text = "Start Conversion"
        Me.btnStart.UseVisualStyleBackColor = True
        '
        'btnInstr
        '
        Me.btnInstr.Location = New System.Drawing.Point(199, 136)
        Me.btnInstr.Name = "btnInstr"
        Me.btnInstr.Size = New System.Drawing.Size(114, 32)
        Me.btnInstr.TabIndex = 1
        Me.btnInstr.Text = "Instructions"
        Me.btnInstr.UseVisualStyleBackColor = True
        '
        'RadioBtnDecimal
        '
        Me.RadioBtnDecimal.AutoSize = True
        Me.RadioBtnDecimal.Location = New System.Drawing.Point(129, 12)
        Me.RadioBtnDecimal.Name = "RadioBtnDecimal"
        Me.RadioBtnDecimal.Size = New System.Drawing.Size(113, 17)
        Me.RadioBtnDecimal.TabIndex = 2
        Me.RadioBtnDecimal.TabStop = True
        Me.RadioBtnDecimal.Text = "Convert to decimal"
        Me.RadioBtnDecimal.UseVisualStyleBackColor = True
        '
        'RadioBtnBinary
        '
        Me.RadioBtnBinary.AutoSize = True
        Me.RadioBtnBinary.Location = New System.Drawing.Point(284, 12)
        Me.RadioBtnBinary.Name = "RadioBtnBinary"
        Me.RadioBtnBinary.Size = New System.Drawing.Size(105, 17)
        Me.RadioBtnBinary.TabIndex = 3
        Me.RadioBtnBinary.TabStop = True
        Me.RadioBtnBinary.Text = "Convert to binary"
        Me.RadioBtnBinary.UseVisualStyleBackColor = True
        '
        'txtInput
        '
        Me.txtInput.Location = New System.Drawing.Point(129, 72)
        Me.txtInput.Name = "txtInput"
        Me.txtInput.Size = New System.Drawing.Size(260, 20)
        Me.txtInput.TabIndex = 4
        '
        'lblEnter
        '
        Me.lblEnter.AutoSize = True
        Me.lblEnter.Location = New System.Drawing.Point(185, 56)
        Me.lblEnter.Name = "lblEnter"
        Me.lblEnter.Size = New System.Drawing.Size(152, 13)
        Me.lblEnter.TabIndex = 5
        Me.lblEnter.Text = "Enter your number or byte here"
        '
        'ListBoxResult
        '
        Me.ListBoxResult.FormattingEnabled = True
        Me.ListBoxResult.Location = New System.Drawing.Point(13, 210)
        Me.ListBoxResult.Name = "ListBoxResult"
        Me.ListBoxResult.Size = New System.Drawing.Size(493, 160)
        Me.ListBoxResult.TabIndex = 6
        '
        'btnClear
        '
        Me.btnClear.Location = New System.Drawing.Point(199, 174)
        Me.btnClear.Name = "btnClear"
        Me.btnClear.Size = New System.Drawing.Size(114, 32)
        Me.btnClear.TabIndex = 7
        Me.btnClear.Text = "Clear Listbox"
        Me.btnClear.UseVisualStyleBackColor = True
        '
        'BinaryConverter
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(518, 375)
        Me.Controls.Add(Me.btnClear)
        Me.Controls.Add(Me.ListBoxResult)
        Me.Controls.Add(Me.lblEnter)
        Me.Controls.Add(Me.txtInput)
        Me.Controls.Add(Me.RadioBtnBinary)
        Me.Controls.Add(Me.RadioBtnDecimal)
        Me.Controls.Add(Me.btnInstr)
        Me.Controls.Add(Me.btnStart)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.Name = "BinaryConverter"
        Me.Text = "BinaryConverter"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents btnStart As System.Windows.Forms.Button
    Friend WithEvents btnInstr As System.Windows.Forms.Button
    Friend WithEvents RadioBtnDecimal As System.Windows.Forms.RadioButton
    Friend WithEvents RadioBtnBinary As System.Windows.Forms.RadioButton
    Friend WithEvents txtInput As System.Windows.Forms.TextBox
    Friend WithEvents lblEnter As System.Windows.Forms.Label
    Friend WithEvents ListBoxResult As System.Windows.Forms.ListBox
    Friend WithEvents btnClear As System.Windows.Forms.Button

End Class
