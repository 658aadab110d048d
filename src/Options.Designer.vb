<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Options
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Options))
        Me.GroupBoxPlayers = New System.Windows.Forms.GroupBox()
        Me.PanelName = New System.Windows.Forms.Panel()
        Me.TextBox1 = New System.Windows.Forms.TextBox()
        Me.TextBox2 = New System.Windows.Forms.TextBox()
        Me.TextBox3 = New System.Windows.Forms.TextBox()
        Me.TextBox4 = New System.Windows.Forms.TextBox()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.PanelSeat = New System.Windows.Forms.Panel()
        Me.ComboBox1 = New System.Windows.Forms.ComboBox()
        Me.ComboBox2 = New System.Windows.Forms.ComboBox()
        Me.ComboBox3 = New System.Windows.Forms.ComboBox()
        Me.ComboBox4 = New System.Windows.Forms.ComboBox()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.PanelType = New System.Windows.Forms.Panel()
        Me.ComboBoxType1 = New System.Windows.Forms.ComboBox()
        Me.ComboBoxType2 = New System.Windows.Forms.ComboBox()
        Me.ComboBoxType3 = New System.Windows.Forms.ComboBox()
        Me.ComboBoxType4 = New System.Windows.Forms.ComboBox()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.ButtonCancel = New System.Windows.Forms.Button()
        Me.ButtonStart = New System.Windows.Forms.Button()
        Me.GroupBox2 = New System.Windows.Forms.GroupBox()
        Me.ComboBoxNetwork = New System.Windows.Forms.ComboBox()
        Me.TextBoxHostPort = New System.Windows.Forms.TextBox()
        Me.LabelPort = New System.Windows.Forms.Label()
        Me.GroupBoxPlayers.SuspendLayout()
        Me.PanelName.SuspendLayout()
        Me.PanelSeat.SuspendLayout()
        Me.PanelType.SuspendLayout()
        Me.GroupBox2.SuspendLayout()
        Me.SuspendLayout()
        '
        'GroupBoxPlayers
        '
        Me.GroupBoxPlayers.Controls.Add(Me.PanelName)
        Me.GroupBoxPlayers.Controls.Add(Me.PanelSeat)
        Me.GroupBoxPlayers.Controls.Add(Me.PanelType)
        Me.GroupBoxPlayers.Location = New System.Drawing.Point(12, 93)
        Me.GroupBoxPlayers.Name = "GroupBoxPlayers"
        Me.GroupBoxPlayers.Size = New System.Drawing.Size(357, 169)
        Me.GroupBoxPlayers.TabIndex = 2
        Me.GroupBoxPlayers.TabStop = False
        Me.GroupBoxPlayers.Text = "Players"
        '
        'PanelName
        '
        Me.PanelName.Controls.Add(Me.TextBox1)
        Me.PanelName.Controls.Add(Me.TextBox2)
        Me.PanelName.Controls.Add(Me.TextBox3)
        Me.PanelName.Controls.Add(Me.TextBox4)
        Me.PanelName.Controls.Add(Me.Label2)
        Me.PanelName.Location = New System.Drawing.Point(12, 16)
        Me.PanelName.Name = "PanelName"
        Me.PanelName.Size = New System.Drawing.Size(166, 144)
        Me.PanelName.TabIndex = 23
        '
        'TextBox1
        '
        Me.TextBox1.Location = New System.Drawing.Point(9, 37)
        Me.TextBox1.Name = "TextBox1"
        Me.TextBox1.Size = New System.Drawing.Size(154, 20)
        Me.TextBox1.TabIndex = 3
        Me.TextBox1.Tag = "0"
        Me.TextBox1.Text = "Anna"
        '
        'TextBox2
        '
        Me.TextBox2.Location = New System.Drawing.Point(9, 63)
        Me.TextBox2.Name = "TextBox2"
        Me.TextBox2.Size = New System.Drawing.Size(154, 20)
        Me.TextBox2.TabIndex = 8
        Me.TextBox2.Tag = "1"
        Me.TextBox2.Text = "Emil"
        '
        'TextBox3
        '
        Me.TextBox3.Location = New System.Drawing.Point(9, 89)
        Me.TextBox3.Name = "TextBox3"
        Me.TextBox3.Size = New System.Drawing.Size(154, 20)
        Me.TextBox3.TabIndex = 10
        Me.TextBox3.Tag = "2"
        Me.TextBox3.Text = "Clara"
        '
        'TextBox4
        '
        Me.TextBox4.Location = New System.Drawing.Point(9, 115)
        Me.TextBox4.Name = "TextBox4"
        Me.TextBox4.Size = New System.Drawing.Size(154, 20)
        Me.TextBox4.TabIndex = 12
        Me.TextBox4.Tag = "3"
        Me.TextBox4.Text = "Frank"
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(9, 13)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(35, 13)
        Me.Label2.TabIndex = 6
        Me.Label2.Tag = "-1"
        Me.Label2.Text = "Name"
        '
        'PanelSeat
        '
        Me.PanelSeat.Controls.Add(Me.ComboBox1)
        Me.PanelSeat.Controls.Add(Me.ComboBox2)
        Me.PanelSeat.Controls.Add(Me.ComboBox3)
        Me.PanelSeat.Controls.Add(Me.ComboBox4)
        Me.PanelSeat.Controls.Add(Me.Label3)
        Me.PanelSeat.Location = New System.Drawing.Point(181, 15)
        Me.PanelSeat.Name = "PanelSeat"
        Me.PanelSeat.Size = New System.Drawing.Size(82, 144)
        Me.PanelSeat.TabIndex = 22
        '
        'ComboBox1
        '
        Me.ComboBox1.FormattingEnabled = True
        Me.ComboBox1.Items.AddRange(New Object() {"First", "Second", "Third", "Fourth", "Random"})
        Me.ComboBox1.Location = New System.Drawing.Point(6, 37)
        Me.ComboBox1.Name = "ComboBox1"
        Me.ComboBox1.Size = New System.Drawing.Size(68, 21)
        Me.ComboBox1.TabIndex = 4
        Me.ComboBox1.Tag = "0"
        Me.ComboBox1.Text = "Random"
        '
        'ComboBox2
        '
        Me.ComboBox2.FormattingEnabled = True
        Me.ComboBox2.Items.AddRange(New Object() {"First", "Second", "Third", "Fourth", "Random"})
        Me.ComboBox2.Location = New System.Drawing.Point(6, 63)
        Me.ComboBox2.Name = "ComboBox2"
        Me.ComboBox2.Size = New System.Drawing.Size(68, 21)
        Me.ComboBox2.TabIndex = 9
        Me.ComboBox2.Tag = "1"
        Me.ComboBox2.Text = "Random"
        '
        'ComboBox3
        '
        Me.ComboBox3.FormattingEnabled = True
        Me.ComboBox3.Items.AddRange(New Object() {"None", "First", "Second", "Third", "Fourth", "Random"})
        Me.ComboBox3.Location = New System.Drawing.Point(6, 89)
        Me.ComboBox3.Name = "ComboBox3"
        Me.ComboBox3.Size = New System.Drawing.Size(68, 21)
        Me.ComboBox3.TabIndex = 11
        Me.ComboBox3.Tag = "2"
        Me.ComboBox3.Text = "None"
        '
        'ComboBox4
        '
        Me.ComboBox4.FormattingEnabled = True
        Me.ComboBox4.Items.AddRange(New Object() {"None", "First", "Second", "Third", "Fourth", "Random"})
        Me.ComboBox4.Location = New System.Drawing.Point(6, 115)
        Me.ComboBox4.Name = "ComboBox4"
        Me.ComboBox4.Size = New System.Drawing.Size(68, 21)
        Me.ComboBox4.TabIndex = 13
        Me.ComboBox4.Tag = "3"
        Me.ComboBox4.Text = "None"
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(3, 13)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(29, 13)
        Me.Label3.TabIndex = 7
        Me.Label3.Tag = "-1"
        Me.Label3.Text = "Seat"
        '
        'PanelType
        '
        Me.PanelType.Controls.Add(Me.ComboBoxType1)
        Me.PanelType.Controls.Add(Me.ComboBoxType2)
        Me.PanelType.Controls.Add(Me.ComboBoxType3)
        Me.PanelType.Controls.Add(Me.ComboBoxType4)
        Me.PanelType.Controls.Add(Me.Label1)
        Me.PanelType.Location = New System.Drawing.Point(268, 16)
        Me.PanelType.Name = "PanelType"
        Me.PanelType.Size = New System.Drawing.Size(82, 143)
        Me.PanelType.TabIndex = 21
        '
        'ComboBoxType1
        '
        Me.ComboBoxType1.FormattingEnabled = True
        Me.ComboBoxType1.Items.AddRange(New Object() {"Human", "Computer"})
        Me.ComboBoxType1.Location = New System.Drawing.Point(8, 36)
        Me.ComboBoxType1.Name = "ComboBoxType1"
        Me.ComboBoxType1.Size = New System.Drawing.Size(68, 21)
        Me.ComboBoxType1.TabIndex = 15
        Me.ComboBoxType1.Tag = "0"
        Me.ComboBoxType1.Text = "Human"
        '
        'ComboBoxType2
        '
        Me.ComboBoxType2.FormattingEnabled = True
        Me.ComboBoxType2.Items.AddRange(New Object() {"Human", "Computer"})
        Me.ComboBoxType2.Location = New System.Drawing.Point(8, 62)
        Me.ComboBoxType2.Name = "ComboBoxType2"
        Me.ComboBoxType2.Size = New System.Drawing.Size(68, 21)
        Me.ComboBoxType2.TabIndex = 16
        Me.ComboBoxType2.Tag = "1"
        Me.ComboBoxType2.Text = "Computer"
        '
        'ComboBoxType3
        '
        Me.ComboBoxType3.FormattingEnabled = True
        Me.ComboBoxType3.Items.AddRange(New Object() {"Human", "Computer"})
        Me.ComboBoxType3.Location = New System.Drawing.Point(8, 89)
        Me.ComboBoxType3.Name = "ComboBoxType3"
        Me.ComboBoxType3.Size = New System.Drawing.Size(68, 21)
        Me.ComboBoxType3.TabIndex = 19
        Me.ComboBoxType3.Tag = "2"
        Me.ComboBoxType3.Text = "Computer"
        '
        'ComboBoxType4
        '
        Me.ComboBoxType4.FormattingEnabled = True
        Me.ComboBoxType4.Items.AddRange(New Object() {"Human", "Computer"})
        Me.ComboBoxType4.Location = New System.Drawing.Point(8, 115)
        Me.ComboBoxType4.Name = "ComboBoxType4"
        Me.ComboBoxType4.Size = New System.Drawing.Size(68, 21)
        Me.ComboBoxType4.TabIndex = 20
        Me.ComboBoxType4.Tag = "3"
        Me.ComboBoxType4.Text = "Computer"
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(5, 13)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(31, 13)
        Me.Label1.TabIndex = 14
        Me.Label1.Tag = "-1"
        Me.Label1.Text = "Type"
        '
        'ButtonCancel
        '
        Me.ButtonCancel.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.ButtonCancel.Location = New System.Drawing.Point(298, 281)
        Me.ButtonCancel.Name = "ButtonCancel"
        Me.ButtonCancel.Size = New System.Drawing.Size(75, 23)
        Me.ButtonCancel.TabIndex = 3
        Me.ButtonCancel.Text = "Cancel"
        Me.ButtonCancel.UseVisualStyleBackColor = True
        '
        'ButtonStart
        '
        Me.ButtonStart.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.ButtonStart.Location = New System.Drawing.Point(217, 281)
        Me.ButtonStart.Name = "ButtonStart"
        Me.ButtonStart.Size = New System.Drawing.Size(75, 23)
        Me.ButtonStart.TabIndex = 0
        Me.ButtonStart.Text = "Start"
        Me.ButtonStart.UseVisualStyleBackColor = True
        '
        'GroupBox2
        '
        Me.GroupBox2.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.GroupBox2.Controls.Add(Me.ComboBoxNetwork)
        Me.GroupBox2.Controls.Add(Me.TextBoxHostPort)
        Me.GroupBox2.Controls.Add(Me.LabelPort)
        Me.GroupBox2.Location = New System.Drawing.Point(12, 12)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.Size = New System.Drawing.Size(361, 75)
        Me.GroupBox2.TabIndex = 1
        Me.GroupBox2.TabStop = False
        Me.GroupBox2.Text = "Network"
        '
        'ComboBoxNetwork
        '
        Me.ComboBoxNetwork.Enabled = False
        Me.ComboBoxNetwork.FormattingEnabled = True
        Me.ComboBoxNetwork.Items.AddRange(New Object() {"Local", "Host ", "Remote"})
        Me.ComboBoxNetwork.Location = New System.Drawing.Point(24, 28)
        Me.ComboBoxNetwork.Name = "ComboBoxNetwork"
        Me.ComboBoxNetwork.Size = New System.Drawing.Size(86, 21)
        Me.ComboBoxNetwork.TabIndex = 14
        Me.ComboBoxNetwork.Text = "Local"
        '
        'TextBoxHostPort
        '
        Me.TextBoxHostPort.Location = New System.Drawing.Point(205, 29)
        Me.TextBoxHostPort.Name = "TextBoxHostPort"
        Me.TextBoxHostPort.Size = New System.Drawing.Size(133, 20)
        Me.TextBoxHostPort.TabIndex = 13
        Me.TextBoxHostPort.Text = "11099"
        Me.TextBoxHostPort.Visible = False
        '
        'LabelPort
        '
        Me.LabelPort.AutoSize = True
        Me.LabelPort.Location = New System.Drawing.Point(116, 33)
        Me.LabelPort.Name = "LabelPort"
        Me.LabelPort.Size = New System.Drawing.Size(66, 13)
        Me.LabelPort.TabIndex = 8
        Me.LabelPort.Text = "Port Number"
        Me.LabelPort.Visible = False
        '
        'Options
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(383, 316)
        Me.Controls.Add(Me.GroupBox2)
        Me.Controls.Add(Me.ButtonStart)
        Me.Controls.Add(Me.ButtonCancel)
        Me.Controls.Add(Me.GroupBoxPlayers)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Name = "Options"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Options"
        Me.GroupBoxPlayers.ResumeLayout(False)
        Me.PanelName.ResumeLayout(False)
        Me.PanelName.PerformLayout()
        Me.PanelSeat.ResumeLayout(False)
        Me.PanelSeat.PerformLayout()
        Me.PanelType.ResumeLayout(False)
        Me.PanelType.PerformLayout()
        Me.GroupBox2.ResumeLayout(False)
        Me.GroupBox2.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents GroupBoxPlayers As System.Windows.Forms.GroupBox
    Friend WithEvents ButtonCancel As System.Windows.Forms.Button
    Friend WithEvents ButtonStart As System.Windows.Forms.Button
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents ComboBox1 As System.Windows.Forms.ComboBox
    Friend WithEvents TextBox1 As System.Windows.Forms.TextBox
    Friend WithEvents ComboBox4 As System.Windows.Forms.ComboBox
    Friend WithEvents TextBox4 As System.Windows.Forms.TextBox
    Friend WithEvents ComboBox3 As System.Windows.Forms.ComboBox
    Friend WithEvents TextBox3 As System.Windows.Forms.TextBox
    Friend WithEvents ComboBox2 As System.Windows.Forms.ComboBox
    Friend WithEvents TextBox2 As System.Windows.Forms.TextBox
    Friend WithEvents GroupBox2 As System.Windows.Forms.GroupBox
    Friend WithEvents LabelPort As System.Windows.Forms.Label
    Friend WithEvents TextBoxHostPort As System.Windows.Forms.TextBox
    Friend WithEvents ComboBoxNetwork As System.Windows.Forms.ComboBox
    Friend WithEvents ComboBoxType4 As System.Windows.Forms.ComboBox
    Friend WithEvents ComboBoxType3 As System.Windows.Forms.ComboBox
    Friend WithEvents ComboBoxType2 As System.Windows.Forms.ComboBox
    Friend WithEvents ComboBoxType1 As System.Windows.Forms.ComboBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents PanelSeat As System.Windows.Forms.Panel
    Friend WithEvents PanelType As System.Windows.Forms.Panel
    Friend WithEvents PanelName As System.Windows.Forms.Panel
End Class
