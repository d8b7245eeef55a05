<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class diaTestModes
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
        Me.rbTXCarrierMode = New System.Windows.Forms.RadioButton()
        Me.rbSQUARE_GEN = New System.Windows.Forms.RadioButton()
        Me.rbTestPinModePacket = New System.Windows.Forms.RadioButton()
        Me.TableLayoutPanel1.SuspendLayout()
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
        Me.TableLayoutPanel1.Location = New System.Drawing.Point(230, 128)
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
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(23, 21)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(334, 13)
        Me.Label1.TabIndex = 1
        Me.Label1.Text = "Select one of the test modes, or Cancel to return making no changes."
        '
        'rbTXCarrierMode
        '
        Me.rbTXCarrierMode.AutoSize = True
        Me.rbTXCarrierMode.Location = New System.Drawing.Point(26, 99)
        Me.rbTXCarrierMode.Name = "rbTXCarrierMode"
        Me.rbTXCarrierMode.Size = New System.Drawing.Size(102, 17)
        Me.rbTXCarrierMode.TabIndex = 82
        Me.rbTXCarrierMode.TabStop = True
        Me.rbTXCarrierMode.Text = "TX Carrier Mode"
        Me.rbTXCarrierMode.UseVisualStyleBackColor = True
        '
        'rbSQUARE_GEN
        '
        Me.rbSQUARE_GEN.AutoSize = True
        Me.rbSQUARE_GEN.Location = New System.Drawing.Point(26, 76)
        Me.rbSQUARE_GEN.Name = "rbSQUARE_GEN"
        Me.rbSQUARE_GEN.Size = New System.Drawing.Size(141, 17)
        Me.rbSQUARE_GEN.TabIndex = 86
        Me.rbSQUARE_GEN.TabStop = True
        Me.rbSQUARE_GEN.Text = "Square Wave Generator"
        Me.rbSQUARE_GEN.UseVisualStyleBackColor = True
        '
        'rbTestPinModePacket
        '
        Me.rbTestPinModePacket.AutoSize = True
        Me.rbTestPinModePacket.Location = New System.Drawing.Point(26, 51)
        Me.rbTestPinModePacket.Name = "rbTestPinModePacket"
        Me.rbTestPinModePacket.Size = New System.Drawing.Size(111, 17)
        Me.rbTestPinModePacket.TabIndex = 85
        Me.rbTestPinModePacket.TabStop = True
        Me.rbTestPinModePacket.Text = "Send Test Packet"
        Me.rbTestPinModePacket.UseVisualStyleBackColor = True
        '
        'diaTestModes
        '
        Me.AcceptButton = Me.OK_Button
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.CancelButton = Me.Cancel_Button
        Me.ClientSize = New System.Drawing.Size(388, 169)
        Me.Controls.Add(Me.rbSQUARE_GEN)
        Me.Controls.Add(Me.rbTestPinModePacket)
        Me.Controls.Add(Me.rbTXCarrierMode)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.TableLayoutPanel1)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "diaTestModes"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Select Test Mode"
        Me.TableLayoutPanel1.ResumeLayout(False)
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents TableLayoutPanel1 As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents OK_Button As System.Windows.Forms.Button
    Friend WithEvents Cancel_Button As System.Windows.Forms.Button
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents rbTXCarrierMode As System.Windows.Forms.RadioButton
    Friend WithEvents rbSQUARE_GEN As System.Windows.Forms.RadioButton
    Friend WithEvents rbTestPinModePacket As System.Windows.Forms.RadioButton
End Class
