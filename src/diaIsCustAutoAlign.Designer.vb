<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class diaIsCustAutoAlign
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
        Me.TableLayoutPanel1 = New System.Windows.Forms.TableLayoutPanel()
        Me.OK_Button = New System.Windows.Forms.Button()
        Me.Cancel_Button = New System.Windows.Forms.Button()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.gbDeviation = New System.Windows.Forms.GroupBox()
        Me.cbDeviation2 = New System.Windows.Forms.CheckBox()
        Me.cbDeviation5 = New System.Windows.Forms.CheckBox()
        Me.cbDeviation6 = New System.Windows.Forms.CheckBox()
        Me.cbDeviation7 = New System.Windows.Forms.CheckBox()
        Me.cbDeviation8 = New System.Windows.Forms.CheckBox()
        Me.cbDeviation4 = New System.Windows.Forms.CheckBox()
        Me.cbDeviation3 = New System.Windows.Forms.CheckBox()
        Me.cbDeviation1 = New System.Windows.Forms.CheckBox()
        Me.gbModBal = New System.Windows.Forms.GroupBox()
        Me.cbModBal2 = New System.Windows.Forms.CheckBox()
        Me.cbModBal5 = New System.Windows.Forms.CheckBox()
        Me.cbModBal6 = New System.Windows.Forms.CheckBox()
        Me.cbModBal7 = New System.Windows.Forms.CheckBox()
        Me.cbModBal8 = New System.Windows.Forms.CheckBox()
        Me.cbModBal4 = New System.Windows.Forms.CheckBox()
        Me.cbModBal3 = New System.Windows.Forms.CheckBox()
        Me.cbModBal1 = New System.Windows.Forms.CheckBox()
        Me.TableLayoutPanel1.SuspendLayout()
        Me.gbDeviation.SuspendLayout()
        Me.gbModBal.SuspendLayout()
        Me.SuspendLayout()
        '
        'TableLayoutPanel1
        '
        Me.TableLayoutPanel1.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TableLayoutPanel1.ColumnCount = 2
        Me.TableLayoutPanel1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 50.0!))
        Me.TableLayoutPanel1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 50.0!))
        Me.TableLayoutPanel1.Controls.Add(Me.OK_Button, 0, 0)
        Me.TableLayoutPanel1.Controls.Add(Me.Cancel_Button, 1, 0)
        Me.TableLayoutPanel1.Location = New System.Drawing.Point(190, 132)
        Me.TableLayoutPanel1.Name = "TableLayoutPanel1"
        Me.TableLayoutPanel1.RowCount = 1
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 50.0!))
        Me.TableLayoutPanel1.Size = New System.Drawing.Size(146, 29)
        Me.TableLayoutPanel1.TabIndex = 0
        '
        'OK_Button
        '
        Me.OK_Button.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.OK_Button.Location = New System.Drawing.Point(3, 3)
        Me.OK_Button.Name = "OK_Button"
        Me.OK_Button.Size = New System.Drawing.Size(67, 23)
        Me.OK_Button.TabIndex = 0
        Me.OK_Button.Text = "OK"
        '
        'Cancel_Button
        '
        Me.Cancel_Button.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.Cancel_Button.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.Cancel_Button.Location = New System.Drawing.Point(76, 3)
        Me.Cancel_Button.Name = "Cancel_Button"
        Me.Cancel_Button.Size = New System.Drawing.Size(67, 23)
        Me.Cancel_Button.TabIndex = 1
        Me.Cancel_Button.Text = "Cancel"
        '
        'Label1
        '
        Me.Label1.Location = New System.Drawing.Point(31, 9)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(269, 44)
        Me.Label1.TabIndex = 81
        Me.Label1.Text = """Warning! The listed channel(‘s) has customized Balance and/or Deviation data. Ent" & _
    "er a checkmark in the box of the data you wish to keep."
        '
        'gbDeviation
        '
        Me.gbDeviation.Controls.Add(Me.cbDeviation2)
        Me.gbDeviation.Controls.Add(Me.cbDeviation5)
        Me.gbDeviation.Controls.Add(Me.cbDeviation6)
        Me.gbDeviation.Controls.Add(Me.cbDeviation7)
        Me.gbDeviation.Controls.Add(Me.cbDeviation8)
        Me.gbDeviation.Controls.Add(Me.cbDeviation4)
        Me.gbDeviation.Controls.Add(Me.cbDeviation3)
        Me.gbDeviation.Controls.Add(Me.cbDeviation1)
        Me.gbDeviation.Location = New System.Drawing.Point(34, 64)
        Me.gbDeviation.Name = "gbDeviation"
        Me.gbDeviation.Size = New System.Drawing.Size(103, 55)
        Me.gbDeviation.TabIndex = 82
        Me.gbDeviation.TabStop = False
        Me.gbDeviation.Text = "Deviation"
        '
        'cbDeviation2
        '
        Me.cbDeviation2.AutoSize = True
        Me.cbDeviation2.Location = New System.Drawing.Point(5, 32)
        Me.cbDeviation2.Name = "cbDeviation2"
        Me.cbDeviation2.Size = New System.Drawing.Size(74, 17)
        Me.cbDeviation2.TabIndex = 90
        Me.cbDeviation2.Text = "Channel 2"
        Me.cbDeviation2.UseVisualStyleBackColor = True
        Me.cbDeviation2.Visible = False
        '
        'cbDeviation5
        '
        Me.cbDeviation5.AutoSize = True
        Me.cbDeviation5.Location = New System.Drawing.Point(5, 80)
        Me.cbDeviation5.Name = "cbDeviation5"
        Me.cbDeviation5.Size = New System.Drawing.Size(74, 17)
        Me.cbDeviation5.TabIndex = 88
        Me.cbDeviation5.Text = "Channel 5"
        Me.cbDeviation5.UseVisualStyleBackColor = True
        Me.cbDeviation5.Visible = False
        '
        'cbDeviation6
        '
        Me.cbDeviation6.AutoSize = True
        Me.cbDeviation6.Location = New System.Drawing.Point(5, 96)
        Me.cbDeviation6.Name = "cbDeviation6"
        Me.cbDeviation6.Size = New System.Drawing.Size(74, 17)
        Me.cbDeviation6.TabIndex = 87
        Me.cbDeviation6.Text = "Channel 6"
        Me.cbDeviation6.UseVisualStyleBackColor = True
        Me.cbDeviation6.Visible = False
        '
        'cbDeviation7
        '
        Me.cbDeviation7.AutoSize = True
        Me.cbDeviation7.Location = New System.Drawing.Point(5, 112)
        Me.cbDeviation7.Name = "cbDeviation7"
        Me.cbDeviation7.Size = New System.Drawing.Size(74, 17)
        Me.cbDeviation7.TabIndex = 86
        Me.cbDeviation7.Text = "Channel 7"
        Me.cbDeviation7.UseVisualStyleBackColor = True
        Me.cbDeviation7.Visible = False
        '
        'cbDeviation8
        '
        Me.cbDeviation8.AutoSize = True
        Me.cbDeviation8.Location = New System.Drawing.Point(5, 128)
        Me.cbDeviation8.Name = "cbDeviation8"
        Me.cbDeviation8.Size = New System.Drawing.Size(74, 17)
        Me.cbDeviation8.TabIndex = 85
        Me.cbDeviation8.Text = "Channel 8"
        Me.cbDeviation8.UseVisualStyleBackColor = True
        Me.cbDeviation8.Visible = False
        '
        'cbDeviation4
        '
        Me.cbDeviation4.AutoSize = True
        Me.cbDeviation4.Location = New System.Drawing.Point(5, 64)
        Me.cbDeviation4.Name = "cbDeviation4"
        Me.cbDeviation4.Size = New System.Drawing.Size(74, 17)
        Me.cbDeviation4.TabIndex = 89
        Me.cbDeviation4.Text = "Channel 4"
        Me.cbDeviation4.UseVisualStyleBackColor = True
        Me.cbDeviation4.Visible = False
        '
        'cbDeviation3
        '
        Me.cbDeviation3.AutoSize = True
        Me.cbDeviation3.Location = New System.Drawing.Point(5, 48)
        Me.cbDeviation3.Name = "cbDeviation3"
        Me.cbDeviation3.Size = New System.Drawing.Size(74, 17)
        Me.cbDeviation3.TabIndex = 84
        Me.cbDeviation3.Text = "Channel 3"
        Me.cbDeviation3.UseVisualStyleBackColor = True
        Me.cbDeviation3.Visible = False
        '
        'cbDeviation1
        '
        Me.cbDeviation1.AutoSize = True
        Me.cbDeviation1.Location = New System.Drawing.Point(5, 16)
        Me.cbDeviation1.Name = "cbDeviation1"
        Me.cbDeviation1.Size = New System.Drawing.Size(74, 17)
        Me.cbDeviation1.TabIndex = 83
        Me.cbDeviation1.Text = "Channel 1"
        Me.cbDeviation1.UseVisualStyleBackColor = True
        Me.cbDeviation1.Visible = False
        '
        'gbModBal
        '
        Me.gbModBal.Controls.Add(Me.cbModBal2)
        Me.gbModBal.Controls.Add(Me.cbModBal5)
        Me.gbModBal.Controls.Add(Me.cbModBal6)
        Me.gbModBal.Controls.Add(Me.cbModBal7)
        Me.gbModBal.Controls.Add(Me.cbModBal8)
        Me.gbModBal.Controls.Add(Me.cbModBal4)
        Me.gbModBal.Controls.Add(Me.cbModBal3)
        Me.gbModBal.Controls.Add(Me.cbModBal1)
        Me.gbModBal.Location = New System.Drawing.Point(197, 64)
        Me.gbModBal.Name = "gbModBal"
        Me.gbModBal.Size = New System.Drawing.Size(103, 55)
        Me.gbModBal.TabIndex = 83
        Me.gbModBal.TabStop = False
        Me.gbModBal.Text = "Balance"
        '
        'cbModBal2
        '
        Me.cbModBal2.AutoSize = True
        Me.cbModBal2.Location = New System.Drawing.Point(5, 32)
        Me.cbModBal2.Name = "cbModBal2"
        Me.cbModBal2.Size = New System.Drawing.Size(74, 17)
        Me.cbModBal2.TabIndex = 90
        Me.cbModBal2.Text = "Channel 2"
        Me.cbModBal2.UseVisualStyleBackColor = True
        Me.cbModBal2.Visible = False
        '
        'cbModBal5
        '
        Me.cbModBal5.AutoSize = True
        Me.cbModBal5.Location = New System.Drawing.Point(5, 80)
        Me.cbModBal5.Name = "cbModBal5"
        Me.cbModBal5.Size = New System.Drawing.Size(74, 17)
        Me.cbModBal5.TabIndex = 88
        Me.cbModBal5.Text = "Channel 5"
        Me.cbModBal5.UseVisualStyleBackColor = True
        Me.cbModBal5.Visible = False
        '
        'cbModBal6
        '
        Me.cbModBal6.AutoSize = True
        Me.cbModBal6.Location = New System.Drawing.Point(5, 96)
        Me.cbModBal6.Name = "cbModBal6"
        Me.cbModBal6.Size = New System.Drawing.Size(74, 17)
        Me.cbModBal6.TabIndex = 87
        Me.cbModBal6.Text = "Channel 6"
        Me.cbModBal6.UseVisualStyleBackColor = True
        Me.cbModBal6.Visible = False
        '
        'cbModBal7
        '
        Me.cbModBal7.AutoSize = True
        Me.cbModBal7.Location = New System.Drawing.Point(5, 112)
        Me.cbModBal7.Name = "cbModBal7"
        Me.cbModBal7.Size = New System.Drawing.Size(74, 17)
        Me.cbModBal7.TabIndex = 86
        Me.cbModBal7.Text = "Channel 7"
        Me.cbModBal7.UseVisualStyleBackColor = True
        Me.cbModBal7.Visible = False
        '
        'cbModBal8
        '
        Me.cbModBal8.AutoSize = True
        Me.cbModBal8.Location = New System.Drawing.Point(5, 128)
        Me.cbModBal8.Name = "cbModBal8"
        Me.cbModBal8.Size = New System.Drawing.Size(74, 17)
        Me.cbModBal8.TabIndex = 85
        Me.cbModBal8.Text = "Channel 8"
        Me.cbModBal8.UseVisualStyleBackColor = True
        Me.cbModBal8.Visible = False
        '
        'cbModBal4
        '
        Me.cbModBal4.AutoSize = True
        Me.cbModBal4.Location = New System.Drawing.Point(5, 64)
        Me.cbModBal4.Name = "cbModBal4"
        Me.cbModBal4.Size = New System.Drawing.Size(74, 17)
        Me.cbModBal4.TabIndex = 89
        Me.cbModBal4.Text = "Channel 4"
        Me.cbModBal4.UseVisualStyleBackColor = True
        Me.cbModBal4.Visible = False
        '
        'cbModBal3
        '
        Me.cbModBal3.AutoSize = True
        Me.cbModBal3.Location = New System.Drawing.Point(5, 48)
        Me.cbModBal3.Name = "cbModBal3"
        Me.cbModBal3.Size = New System.Drawing.Size(74, 17)
        Me.cbModBal3.TabIndex = 84
        Me.cbModBal3.Text = "Channel 3"
        Me.cbModBal3.UseVisualStyleBackColor = True
        Me.cbModBal3.Visible = False
        '
        'cbModBal1
        '
        Me.cbModBal1.AutoSize = True
        Me.cbModBal1.Location = New System.Drawing.Point(5, 16)
        Me.cbModBal1.Name = "cbModBal1"
        Me.cbModBal1.Size = New System.Drawing.Size(74, 17)
        Me.cbModBal1.TabIndex = 83
        Me.cbModBal1.Text = "Channel 1"
        Me.cbModBal1.UseVisualStyleBackColor = True
        Me.cbModBal1.Visible = False
        '
        'diaIsCustAutoAlign
        '
        Me.AcceptButton = Me.OK_Button
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.CancelButton = Me.Cancel_Button
        Me.ClientSize = New System.Drawing.Size(348, 173)
        Me.Controls.Add(Me.gbModBal)
        Me.Controls.Add(Me.gbDeviation)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.TableLayoutPanel1)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "diaIsCustAutoAlign"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "diaIsCustAutoAlign"
        Me.TableLayoutPanel1.ResumeLayout(False)
        Me.gbDeviation.ResumeLayout(False)
        Me.gbDeviation.PerformLayout()
        Me.gbModBal.ResumeLayout(False)
        Me.gbModBal.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents TableLayoutPanel1 As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents OK_Button As System.Windows.Forms.Button
    Friend WithEvents Cancel_Button As System.Windows.Forms.Button
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents gbDeviation As System.Windows.Forms.GroupBox
    Friend WithEvents cbDeviation1 As System.Windows.Forms.CheckBox
    Friend WithEvents cbDeviation2 As System.Windows.Forms.CheckBox
    Friend WithEvents cbDeviation5 As System.Windows.Forms.CheckBox
    Friend WithEvents cbDeviation6 As System.Windows.Forms.CheckBox
    Friend WithEvents cbDeviation7 As System.Windows.Forms.CheckBox
    Friend WithEvents cbDeviation8 As System.Windows.Forms.CheckBox
    Friend WithEvents cbDeviation4 As System.Windows.Forms.CheckBox
    Friend WithEvents cbDeviation3 As System.Windows.Forms.CheckBox
    Friend WithEvents gbModBal As System.Windows.Forms.GroupBox
    Friend WithEvents cbModBal2 As System.Windows.Forms.CheckBox
    Friend WithEvents cbModBal5 As System.Windows.Forms.CheckBox
    Friend WithEvents cbModBal6 As System.Windows.Forms.CheckBox
    Friend WithEvents cbModBal7 As System.Windows.Forms.CheckBox
    Friend WithEvents cbModBal8 As System.Windows.Forms.CheckBox
    Friend WithEvents cbModBal4 As System.Windows.Forms.CheckBox
    Friend WithEvents cbModBal3 As System.Windows.Forms.CheckBox
    Friend WithEvents cbModBal1 As System.Windows.Forms.CheckBox
End Class
