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
        Me.Label1 = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.CobGender = New System.Windows.Forms.ComboBox()
        Me.CobSocialstatus = New System.Windows.Forms.ComboBox()
        Me.CobCasePair = New System.Windows.Forms.ComboBox()
        Me.TxtNominalSalary = New System.Windows.Forms.TextBox()
        Me.TxtChildren = New System.Windows.Forms.TextBox()
        Me.Txttax = New System.Windows.Forms.TextBox()
        Me.ButTaxExpense = New System.Windows.Forms.Button()
        Me.ButExit = New System.Windows.Forms.Button()
        Me.SuspendLayout()
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Font = New System.Drawing.Font("Times New Roman", 15.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.Location = New System.Drawing.Point(212, 76)
        Me.Label1.Name = "Label1"
        Me.Label1.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.Label1.Size = New System.Drawing.Size(120, 24)
        Me.Label1.TabIndex = 0
        Me.Label1.Text = "الراتب الاسمي :"
        Me.Label1.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Font = New System.Drawing.Font("Times New Roman", 15.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.Location = New System.Drawing.Point(212, 115)
        Me.Label2.Name = "Label2"
        Me.Label2.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.Label2.Size = New System.Drawing.Size(68, 24)
        Me.Label2.TabIndex = 1
        Me.Label2.Text = "الجنس :"
        Me.Label2.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Font = New System.Drawing.Font("Times New Roman", 15.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label3.Location = New System.Drawing.Point(212, 187)
        Me.Label3.Name = "Label3"
        Me.Label3.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.Label3.Size = New System.Drawing.Size(151, 24)
        Me.Label3.TabIndex = 2
        Me.Label3.Text = "حالة الزوج/الزوجة :"
        Me.Label3.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Font = New System.Drawing.Font("Times New Roman", 15.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label4.Location = New System.Drawing.Point(212, 152)
        Me.Label4.Name = "Label4"
        Me.Label4.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.Label4.Size = New System.Drawing.Size(139, 24)
        Me.Label4.TabIndex = 3
        Me.Label4.Text = "الحالة الاجتماعية :"
        Me.Label4.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Font = New System.Drawing.Font("Times New Roman", 15.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label5.Location = New System.Drawing.Point(212, 229)
        Me.Label5.Name = "Label5"
        Me.Label5.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.Label5.Size = New System.Drawing.Size(99, 24)
        Me.Label5.TabIndex = 4
        Me.Label5.Text = "عدد الاطفال :"
        Me.Label5.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Font = New System.Drawing.Font("Times New Roman", 15.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label6.Location = New System.Drawing.Point(212, 314)
        Me.Label6.Name = "Label6"
        Me.Label6.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.Label6.Size = New System.Drawing.Size(83, 24)
        Me.Label6.TabIndex = 5
        Me.Label6.Text = "الضريبة : "
        Me.Label6.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'CobGender
        '
        Me.CobGender.Font = New System.Drawing.Font("Times New Roman", 15.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CobGender.FormattingEnabled = True
        Me.CobGender.Items.AddRange(New Object() {"ذكر", "انثى"})
        Me.CobGender.Location = New System.Drawing.Point(19, 115)
        Me.CobGender.Name = "CobGender"
        Me.CobGender.Size = New System.Drawing.Size(155, 32)
        Me.CobGender.TabIndex = 2
        '
        'CobSocialstatus
        '
        Me.CobSocialstatus.Font = New System.Drawing.Font("Times New Roman", 15.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CobSocialstatus.FormattingEnabled = True
        Me.CobSocialstatus.Items.AddRange(New Object() {"اعزب", "متزوج", "ارمل", "مطلق"})
        Me.CobSocialstatus.Location = New System.Drawing.Point(19, 149)
        Me.CobSocialstatus.Name = "CobSocialstatus"
        Me.CobSocialstatus.Size = New System.Drawing.Size(155, 32)
        Me.CobSocialstatus.TabIndex = 3
        '
        'CobCasePair
        '
        Me.CobCasePair.Enabled = False
        Me.CobCasePair.Font = New System.Drawing.Font("Times New Roman", 15.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CobCasePair.FormattingEnabled = True
        Me.CobCasePair.Items.AddRange(New Object() {"موظف/موظفة", "كاسب/ربة بيت", "عاطل", "متقاعد", "عاجز"})
        Me.CobCasePair.Location = New System.Drawing.Point(19, 184)
        Me.CobCasePair.Name = "CobCasePair"
        Me.CobCasePair.Size = New System.Drawing.Size(155, 32)
        Me.CobCasePair.TabIndex = 4
        '
        'TxtNominalSalary
        '
        Me.TxtNominalSalary.Font = New System.Drawing.Font("Times New Roman", 15.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TxtNominalSalary.Location = New System.Drawing.Point(19, 77)
        Me.TxtNominalSalary.Name = "TxtNominalSalary"
        Me.TxtNominalSalary.Size = New System.Drawing.Size(155, 32)
        Me.TxtNominalSalary.TabIndex = 1
        '
        'TxtChildren
        '
        Me.TxtChildren.Enabled = False
        Me.TxtChildren.Font = New System.Drawing.Font("Times New Roman", 15.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TxtChildren.Location = New System.Drawing.Point(134, 222)
        Me.TxtChildren.Name = "TxtChildren"
        Me.TxtChildren.Size = New System.Drawing.Size(40, 32)
        Me.TxtChildren.TabIndex = 5
        '
        'Txttax
        '
        Me.Txttax.Font = New System.Drawing.Font("Times New Roman", 15.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Txttax.Location = New System.Drawing.Point(19, 306)
        Me.Txttax.Name = "Txttax"
        Me.Txttax.Size = New System.Drawing.Size(155, 32)
        Me.Txttax.TabIndex = 7
        '
        'ButTaxExpense
        '
        Me.ButTaxExpense.Font = New System.Drawing.Font("Times New Roman", 15.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ButTaxExpense.Location = New System.Drawing.Point(19, 267)
        Me.ButTaxExpense.Name = "ButTaxExpense"
        Me.ButTaxExpense.Size = New System.Drawing.Size(340, 33)
        Me.ButTaxExpense.TabIndex = 6
        Me.ButTaxExpense.Text = "حساب الضريبة"
        Me.ButTaxExpense.UseVisualStyleBackColor = True
        '
        'ButExit
        '
        Me.ButExit.Font = New System.Drawing.Font("Times New Roman", 15.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ButExit.Location = New System.Drawing.Point(19, 344)
        Me.ButExit.Name = "ButExit"
        Me.ButExit.Size = New System.Drawing.Size(340, 33)
        Me.ButExit.TabIndex = 8
        Me.ButExit.Text = "خروج"
        Me.ButExit.UseVisualStyleBackColor = True
        '
        'Form1
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.SystemColors.Control
        Me.ClientSize = New System.Drawing.Size(385, 431)
        Me.Controls.Add(Me.ButExit)
        Me.Controls.Add(Me.ButTaxExpense)
        Me.Controls.Add(Me.Txttax)
        Me.Controls.Add(Me.TxtChildren)
        Me.Controls.Add(Me.TxtNominalSalary)
        Me.Controls.Add(Me.CobCasePair)
        Me.Controls.Add(Me.CobSocialstatus)
        Me.Controls.Add(Me.CobGender)
        Me.Controls.Add(Me.Label6)
        Me.Controls.Add(Me.Label5)
        Me.Controls.Add(Me.Label4)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.Label1)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.None
        Me.Name = "Form1"
        Me.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "الضريبة :"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents CobGender As System.Windows.Forms.ComboBox
    Friend WithEvents CobSocialstatus As System.Windows.Forms.ComboBox
    Friend WithEvents CobCasePair As System.Windows.Forms.ComboBox
    Friend WithEvents TxtNominalSalary As System.Windows.Forms.TextBox
    Friend WithEvents TxtChildren As System.Windows.Forms.TextBox
    Friend WithEvents Txttax As System.Windows.Forms.TextBox
    Friend WithEvents ButTaxExpense As System.Windows.Forms.Button
    Friend WithEvents ButExit As System.Windows.Forms.Button

End Class
