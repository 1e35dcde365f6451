<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Form2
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
        Me.txtPlayerA = New System.Windows.Forms.TextBox()
        Me.txtPlayerB = New System.Windows.Forms.TextBox()
        Me.listPlayersA = New System.Windows.Forms.ListBox()
        Me.listPlayersB = New System.Windows.Forms.ListBox()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.listCommon = New System.Windows.Forms.ListBox()
        Me.lblDetails = New System.Windows.Forms.Label()
        Me.btnSubmit = New System.Windows.Forms.Button()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.SuspendLayout()
        '
        'txtPlayerA
        '
        Me.txtPlayerA.Location = New System.Drawing.Point(12, 126)
        Me.txtPlayerA.Name = "txtPlayerA"
        Me.txtPlayerA.Size = New System.Drawing.Size(267, 22)
        Me.txtPlayerA.TabIndex = 0
        '
        'txtPlayerB
        '
        Me.txtPlayerB.Location = New System.Drawing.Point(287, 126)
        Me.txtPlayerB.Name = "txtPlayerB"
        Me.txtPlayerB.Size = New System.Drawing.Size(277, 22)
        Me.txtPlayerB.TabIndex = 1
        '
        'listPlayersA
        '
        Me.listPlayersA.Font = New System.Drawing.Font("Times New Roman", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.listPlayersA.FormattingEnabled = True
        Me.listPlayersA.ItemHeight = 19
        Me.listPlayersA.Location = New System.Drawing.Point(12, 157)
        Me.listPlayersA.Name = "listPlayersA"
        Me.listPlayersA.Size = New System.Drawing.Size(267, 175)
        Me.listPlayersA.TabIndex = 2
        '
        'listPlayersB
        '
        Me.listPlayersB.Font = New System.Drawing.Font("Times New Roman", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.listPlayersB.FormattingEnabled = True
        Me.listPlayersB.ItemHeight = 19
        Me.listPlayersB.Location = New System.Drawing.Point(287, 157)
        Me.listPlayersB.Name = "listPlayersB"
        Me.listPlayersB.Size = New System.Drawing.Size(279, 175)
        Me.listPlayersB.TabIndex = 3
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Font = New System.Drawing.Font("Times New Roman", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.Location = New System.Drawing.Point(12, 365)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(111, 19)
        Me.Label1.TabIndex = 4
        Me.Label1.Text = "Common Games"
        '
        'listCommon
        '
        Me.listCommon.Font = New System.Drawing.Font("Times New Roman", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.listCommon.FormattingEnabled = True
        Me.listCommon.ItemHeight = 19
        Me.listCommon.Location = New System.Drawing.Point(14, 393)
        Me.listCommon.Name = "listCommon"
        Me.listCommon.Size = New System.Drawing.Size(380, 175)
        Me.listCommon.TabIndex = 5
        '
        'lblDetails
        '
        Me.lblDetails.AutoSize = True
        Me.lblDetails.BackColor = System.Drawing.SystemColors.ButtonFace
        Me.lblDetails.Font = New System.Drawing.Font("Times New Roman", 14.25!, System.Drawing.FontStyle.Italic, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblDetails.ForeColor = System.Drawing.SystemColors.ActiveCaptionText
        Me.lblDetails.Location = New System.Drawing.Point(402, 397)
        Me.lblDetails.Name = "lblDetails"
        Me.lblDetails.Size = New System.Drawing.Size(0, 21)
        Me.lblDetails.TabIndex = 24
        '
        'btnSubmit
        '
        Me.btnSubmit.ForeColor = System.Drawing.SystemColors.ActiveCaptionText
        Me.btnSubmit.Location = New System.Drawing.Point(12, 335)
        Me.btnSubmit.Name = "btnSubmit"
        Me.btnSubmit.Size = New System.Drawing.Size(87, 27)
        Me.btnSubmit.TabIndex = 25
        Me.btnSubmit.Text = "Submit"
        Me.btnSubmit.UseVisualStyleBackColor = True
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Font = New System.Drawing.Font("Times New Roman", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.Location = New System.Drawing.Point(13, 104)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(77, 19)
        Me.Label2.TabIndex = 26
        Me.Label2.Text = "Player One"
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Font = New System.Drawing.Font("Times New Roman", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label3.Location = New System.Drawing.Point(283, 104)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(78, 19)
        Me.Label3.TabIndex = 27
        Me.Label3.Text = "Player Two"
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Font = New System.Drawing.Font("Times New Roman", 20.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label4.Location = New System.Drawing.Point(13, 21)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(146, 31)
        Me.Label4.TabIndex = 28
        Me.Label4.Text = "Cheat Sheet"
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Font = New System.Drawing.Font("Times New Roman", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label5.Location = New System.Drawing.Point(14, 66)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(470, 19)
        Me.Label5.TabIndex = 29
        Me.Label5.Text = "Enter players' name and select from the list to compare their common games."
        '
        'Form2
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(7.0!, 15.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.SystemColors.ControlDarkDark
        Me.ClientSize = New System.Drawing.Size(576, 578)
        Me.Controls.Add(Me.Label5)
        Me.Controls.Add(Me.Label4)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.btnSubmit)
        Me.Controls.Add(Me.lblDetails)
        Me.Controls.Add(Me.listCommon)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.listPlayersB)
        Me.Controls.Add(Me.listPlayersA)
        Me.Controls.Add(Me.txtPlayerB)
        Me.Controls.Add(Me.txtPlayerA)
        Me.Font = New System.Drawing.Font("Times New Roman", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ForeColor = System.Drawing.SystemColors.ControlLightLight
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedToolWindow
        Me.Name = "Form2"
        Me.Text = "Cheat Sheet"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents txtPlayerA As System.Windows.Forms.TextBox
    Friend WithEvents txtPlayerB As System.Windows.Forms.TextBox
    Friend WithEvents listPlayersA As System.Windows.Forms.ListBox
    Friend WithEvents listPlayersB As System.Windows.Forms.ListBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents listCommon As System.Windows.Forms.ListBox
    Friend WithEvents lblDetails As System.Windows.Forms.Label
    Friend WithEvents btnSubmit As System.Windows.Forms.Button
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents Label5 As System.Windows.Forms.Label
End Class
