<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmImportP3MapGrouping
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmImportP3MapGrouping))
        Me.Label21 = New System.Windows.Forms.Label
        Me.Label20 = New System.Windows.Forms.Label
        Me.rbnCode3Level1 = New System.Windows.Forms.RadioButton
        Me.Label19 = New System.Windows.Forms.Label
        Me.Label35 = New System.Windows.Forms.Label
        Me.Label36 = New System.Windows.Forms.Label
        Me.Label37 = New System.Windows.Forms.Label
        Me.gbxLevel4 = New System.Windows.Forms.Panel
        Me.rbnNoLevel4 = New System.Windows.Forms.RadioButton
        Me.rbnCode6Level4 = New System.Windows.Forms.RadioButton
        Me.rbnCode5Level4 = New System.Windows.Forms.RadioButton
        Me.rbnCode4Level4 = New System.Windows.Forms.RadioButton
        Me.rbnCode3Level4 = New System.Windows.Forms.RadioButton
        Me.rbnCode2Level4 = New System.Windows.Forms.RadioButton
        Me.rbnCode1Level4 = New System.Windows.Forms.RadioButton
        Me.txtCode1 = New System.Windows.Forms.TextBox
        Me.txtCode2 = New System.Windows.Forms.TextBox
        Me.rbnCode4Level1 = New System.Windows.Forms.RadioButton
        Me.txtCode3 = New System.Windows.Forms.TextBox
        Me.txtCode4 = New System.Windows.Forms.TextBox
        Me.txtCode5 = New System.Windows.Forms.TextBox
        Me.txtCode6 = New System.Windows.Forms.TextBox
        Me.gbxLevel5 = New System.Windows.Forms.Panel
        Me.rbnNoLevel5 = New System.Windows.Forms.RadioButton
        Me.rbnCode6Level5 = New System.Windows.Forms.RadioButton
        Me.rbnCode5Level5 = New System.Windows.Forms.RadioButton
        Me.rbnCode4Level5 = New System.Windows.Forms.RadioButton
        Me.rbnCode3Level5 = New System.Windows.Forms.RadioButton
        Me.rbnCode2Level5 = New System.Windows.Forms.RadioButton
        Me.rbnCode1Level5 = New System.Windows.Forms.RadioButton
        Me.rbnNoLevel1 = New System.Windows.Forms.RadioButton
        Me.rbnCode2Level1 = New System.Windows.Forms.RadioButton
        Me.rbnCode1Level1 = New System.Windows.Forms.RadioButton
        Me.gbxLevel6 = New System.Windows.Forms.Panel
        Me.rbnNoLevel6 = New System.Windows.Forms.RadioButton
        Me.rbnCode6Level6 = New System.Windows.Forms.RadioButton
        Me.rbnCode4Level6 = New System.Windows.Forms.RadioButton
        Me.rbnCode3Level6 = New System.Windows.Forms.RadioButton
        Me.rbnCode2Level6 = New System.Windows.Forms.RadioButton
        Me.rbnCode1Level6 = New System.Windows.Forms.RadioButton
        Me.rbnCode5Level6 = New System.Windows.Forms.RadioButton
        Me.TableLayoutPanel1 = New System.Windows.Forms.TableLayoutPanel
        Me.gbxPrimary = New System.Windows.Forms.Panel
        Me.rbnCode6Level1 = New System.Windows.Forms.RadioButton
        Me.rbnCode5Level1 = New System.Windows.Forms.RadioButton
        Me.gbxLevel2 = New System.Windows.Forms.Panel
        Me.rbnNoLevel2 = New System.Windows.Forms.RadioButton
        Me.rbnCode6Level2 = New System.Windows.Forms.RadioButton
        Me.rbnCode5Level2 = New System.Windows.Forms.RadioButton
        Me.rbnCode4Level2 = New System.Windows.Forms.RadioButton
        Me.rbnCode3Level2 = New System.Windows.Forms.RadioButton
        Me.rbnCode2Level2 = New System.Windows.Forms.RadioButton
        Me.rbnCode1Level2 = New System.Windows.Forms.RadioButton
        Me.Label51 = New System.Windows.Forms.Label
        Me.gbxLevel3 = New System.Windows.Forms.Panel
        Me.rbnNoLevel3 = New System.Windows.Forms.RadioButton
        Me.rbnCode6Level3 = New System.Windows.Forms.RadioButton
        Me.rbnCode5Level3 = New System.Windows.Forms.RadioButton
        Me.rbnCode4Level3 = New System.Windows.Forms.RadioButton
        Me.rbnCode3Level3 = New System.Windows.Forms.RadioButton
        Me.rbnCode2Level3 = New System.Windows.Forms.RadioButton
        Me.rbnCode1Level3 = New System.Windows.Forms.RadioButton
        Me.Label50 = New System.Windows.Forms.Label
        Me.Label49 = New System.Windows.Forms.Label
        Me.Label48 = New System.Windows.Forms.Label
        Me.Label47 = New System.Windows.Forms.Label
        Me.lblPrimary = New System.Windows.Forms.Label
        Me.Label4 = New System.Windows.Forms.Label
        Me.Label52 = New System.Windows.Forms.Label
        Me.btnSaveClose = New System.Windows.Forms.Button
        Me.OpenFileDialog = New System.Windows.Forms.OpenFileDialog
        Me.Label2 = New System.Windows.Forms.Label
        Me.ShapeContainer1 = New Microsoft.VisualBasic.PowerPacks.ShapeContainer
        Me.LineShape7 = New Microsoft.VisualBasic.PowerPacks.LineShape
        Me.LineShape6 = New Microsoft.VisualBasic.PowerPacks.LineShape
        Me.LineShape5 = New Microsoft.VisualBasic.PowerPacks.LineShape
        Me.LineShape4 = New Microsoft.VisualBasic.PowerPacks.LineShape
        Me.LineShape3 = New Microsoft.VisualBasic.PowerPacks.LineShape
        Me.LineShape2 = New Microsoft.VisualBasic.PowerPacks.LineShape
        Me.LineShape1 = New Microsoft.VisualBasic.PowerPacks.LineShape
        Me.chkUseP3SearchCodes = New System.Windows.Forms.CheckBox
        Me.gbxLevel4.SuspendLayout()
        Me.gbxLevel5.SuspendLayout()
        Me.gbxLevel6.SuspendLayout()
        Me.TableLayoutPanel1.SuspendLayout()
        Me.gbxPrimary.SuspendLayout()
        Me.gbxLevel2.SuspendLayout()
        Me.gbxLevel3.SuspendLayout()
        Me.SuspendLayout()
        '
        'Label21
        '
        Me.Label21.AutoSize = True
        Me.Label21.Location = New System.Drawing.Point(4, 53)
        Me.Label21.Name = "Label21"
        Me.Label21.Size = New System.Drawing.Size(41, 13)
        Me.Label21.TabIndex = 0
        Me.Label21.Text = "Code 3"
        '
        'Label20
        '
        Me.Label20.AutoSize = True
        Me.Label20.Location = New System.Drawing.Point(4, 27)
        Me.Label20.Name = "Label20"
        Me.Label20.Size = New System.Drawing.Size(41, 13)
        Me.Label20.TabIndex = 0
        Me.Label20.Text = "Code 2"
        '
        'rbnCode3Level1
        '
        Me.rbnCode3Level1.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.rbnCode3Level1.AutoSize = True
        Me.rbnCode3Level1.Location = New System.Drawing.Point(9, 62)
        Me.rbnCode3Level1.Name = "rbnCode3Level1"
        Me.rbnCode3Level1.Size = New System.Drawing.Size(14, 13)
        Me.rbnCode3Level1.TabIndex = 48
        Me.rbnCode3Level1.TabStop = True
        Me.rbnCode3Level1.UseVisualStyleBackColor = True
        '
        'Label19
        '
        Me.Label19.AutoSize = True
        Me.Label19.Location = New System.Drawing.Point(4, 1)
        Me.Label19.Name = "Label19"
        Me.Label19.Size = New System.Drawing.Size(41, 13)
        Me.Label19.TabIndex = 0
        Me.Label19.Text = "Code 1"
        '
        'Label35
        '
        Me.Label35.AutoSize = True
        Me.Label35.Location = New System.Drawing.Point(4, 79)
        Me.Label35.Name = "Label35"
        Me.Label35.Size = New System.Drawing.Size(41, 13)
        Me.Label35.TabIndex = 0
        Me.Label35.Text = "Code 4"
        '
        'Label36
        '
        Me.Label36.AutoSize = True
        Me.Label36.Location = New System.Drawing.Point(4, 105)
        Me.Label36.Name = "Label36"
        Me.Label36.Size = New System.Drawing.Size(41, 13)
        Me.Label36.TabIndex = 0
        Me.Label36.Text = "Code 5"
        '
        'Label37
        '
        Me.Label37.AutoSize = True
        Me.Label37.Location = New System.Drawing.Point(4, 131)
        Me.Label37.Name = "Label37"
        Me.Label37.Size = New System.Drawing.Size(41, 13)
        Me.Label37.TabIndex = 0
        Me.Label37.Text = "Code 6"
        '
        'gbxLevel4
        '
        Me.gbxLevel4.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.gbxLevel4.Controls.Add(Me.rbnNoLevel4)
        Me.gbxLevel4.Controls.Add(Me.rbnCode6Level4)
        Me.gbxLevel4.Controls.Add(Me.rbnCode5Level4)
        Me.gbxLevel4.Controls.Add(Me.rbnCode4Level4)
        Me.gbxLevel4.Controls.Add(Me.rbnCode3Level4)
        Me.gbxLevel4.Controls.Add(Me.rbnCode2Level4)
        Me.gbxLevel4.Controls.Add(Me.rbnCode1Level4)
        Me.gbxLevel4.Location = New System.Drawing.Point(373, 57)
        Me.gbxLevel4.Name = "gbxLevel4"
        Me.gbxLevel4.Size = New System.Drawing.Size(31, 208)
        Me.gbxLevel4.TabIndex = 276
        '
        'rbnNoLevel4
        '
        Me.rbnNoLevel4.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.rbnNoLevel4.AutoSize = True
        Me.rbnNoLevel4.Location = New System.Drawing.Point(9, 183)
        Me.rbnNoLevel4.Name = "rbnNoLevel4"
        Me.rbnNoLevel4.Size = New System.Drawing.Size(14, 13)
        Me.rbnNoLevel4.TabIndex = 111
        Me.rbnNoLevel4.TabStop = True
        Me.rbnNoLevel4.UseVisualStyleBackColor = True
        '
        'rbnCode6Level4
        '
        Me.rbnCode6Level4.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.rbnCode6Level4.AutoSize = True
        Me.rbnCode6Level4.Location = New System.Drawing.Point(9, 140)
        Me.rbnCode6Level4.Name = "rbnCode6Level4"
        Me.rbnCode6Level4.Size = New System.Drawing.Size(14, 13)
        Me.rbnCode6Level4.TabIndex = 110
        Me.rbnCode6Level4.TabStop = True
        Me.rbnCode6Level4.UseVisualStyleBackColor = True
        '
        'rbnCode5Level4
        '
        Me.rbnCode5Level4.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.rbnCode5Level4.AutoSize = True
        Me.rbnCode5Level4.Location = New System.Drawing.Point(9, 114)
        Me.rbnCode5Level4.Name = "rbnCode5Level4"
        Me.rbnCode5Level4.Size = New System.Drawing.Size(14, 13)
        Me.rbnCode5Level4.TabIndex = 109
        Me.rbnCode5Level4.TabStop = True
        Me.rbnCode5Level4.UseVisualStyleBackColor = True
        '
        'rbnCode4Level4
        '
        Me.rbnCode4Level4.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.rbnCode4Level4.AutoSize = True
        Me.rbnCode4Level4.Location = New System.Drawing.Point(9, 87)
        Me.rbnCode4Level4.Name = "rbnCode4Level4"
        Me.rbnCode4Level4.Size = New System.Drawing.Size(14, 13)
        Me.rbnCode4Level4.TabIndex = 108
        Me.rbnCode4Level4.TabStop = True
        Me.rbnCode4Level4.UseVisualStyleBackColor = True
        '
        'rbnCode3Level4
        '
        Me.rbnCode3Level4.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.rbnCode3Level4.AutoSize = True
        Me.rbnCode3Level4.Location = New System.Drawing.Point(9, 62)
        Me.rbnCode3Level4.Name = "rbnCode3Level4"
        Me.rbnCode3Level4.Size = New System.Drawing.Size(14, 13)
        Me.rbnCode3Level4.TabIndex = 107
        Me.rbnCode3Level4.TabStop = True
        Me.rbnCode3Level4.UseVisualStyleBackColor = True
        '
        'rbnCode2Level4
        '
        Me.rbnCode2Level4.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.rbnCode2Level4.AutoSize = True
        Me.rbnCode2Level4.Location = New System.Drawing.Point(9, 35)
        Me.rbnCode2Level4.Name = "rbnCode2Level4"
        Me.rbnCode2Level4.Size = New System.Drawing.Size(14, 13)
        Me.rbnCode2Level4.TabIndex = 106
        Me.rbnCode2Level4.TabStop = True
        Me.rbnCode2Level4.UseVisualStyleBackColor = True
        '
        'rbnCode1Level4
        '
        Me.rbnCode1Level4.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.rbnCode1Level4.AutoSize = True
        Me.rbnCode1Level4.Location = New System.Drawing.Point(9, 10)
        Me.rbnCode1Level4.Name = "rbnCode1Level4"
        Me.rbnCode1Level4.Size = New System.Drawing.Size(14, 13)
        Me.rbnCode1Level4.TabIndex = 105
        Me.rbnCode1Level4.TabStop = True
        Me.rbnCode1Level4.UseVisualStyleBackColor = True
        '
        'txtCode1
        '
        Me.txtCode1.Location = New System.Drawing.Point(80, 4)
        Me.txtCode1.Name = "txtCode1"
        Me.txtCode1.Size = New System.Drawing.Size(92, 20)
        Me.txtCode1.TabIndex = 9
        '
        'txtCode2
        '
        Me.txtCode2.Location = New System.Drawing.Point(80, 30)
        Me.txtCode2.Name = "txtCode2"
        Me.txtCode2.Size = New System.Drawing.Size(92, 20)
        Me.txtCode2.TabIndex = 10
        '
        'rbnCode4Level1
        '
        Me.rbnCode4Level1.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.rbnCode4Level1.AutoSize = True
        Me.rbnCode4Level1.Location = New System.Drawing.Point(9, 87)
        Me.rbnCode4Level1.Name = "rbnCode4Level1"
        Me.rbnCode4Level1.Size = New System.Drawing.Size(14, 13)
        Me.rbnCode4Level1.TabIndex = 49
        Me.rbnCode4Level1.TabStop = True
        Me.rbnCode4Level1.UseVisualStyleBackColor = True
        '
        'txtCode3
        '
        Me.txtCode3.Location = New System.Drawing.Point(80, 56)
        Me.txtCode3.Name = "txtCode3"
        Me.txtCode3.Size = New System.Drawing.Size(92, 20)
        Me.txtCode3.TabIndex = 11
        '
        'txtCode4
        '
        Me.txtCode4.Location = New System.Drawing.Point(80, 82)
        Me.txtCode4.Name = "txtCode4"
        Me.txtCode4.Size = New System.Drawing.Size(92, 20)
        Me.txtCode4.TabIndex = 12
        '
        'txtCode5
        '
        Me.txtCode5.Location = New System.Drawing.Point(80, 108)
        Me.txtCode5.Name = "txtCode5"
        Me.txtCode5.Size = New System.Drawing.Size(92, 20)
        Me.txtCode5.TabIndex = 13
        '
        'txtCode6
        '
        Me.txtCode6.Location = New System.Drawing.Point(80, 134)
        Me.txtCode6.Name = "txtCode6"
        Me.txtCode6.Size = New System.Drawing.Size(92, 20)
        Me.txtCode6.TabIndex = 14
        '
        'gbxLevel5
        '
        Me.gbxLevel5.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.gbxLevel5.Controls.Add(Me.rbnNoLevel5)
        Me.gbxLevel5.Controls.Add(Me.rbnCode6Level5)
        Me.gbxLevel5.Controls.Add(Me.rbnCode5Level5)
        Me.gbxLevel5.Controls.Add(Me.rbnCode4Level5)
        Me.gbxLevel5.Controls.Add(Me.rbnCode3Level5)
        Me.gbxLevel5.Controls.Add(Me.rbnCode2Level5)
        Me.gbxLevel5.Controls.Add(Me.rbnCode1Level5)
        Me.gbxLevel5.Location = New System.Drawing.Point(432, 57)
        Me.gbxLevel5.Name = "gbxLevel5"
        Me.gbxLevel5.Size = New System.Drawing.Size(31, 208)
        Me.gbxLevel5.TabIndex = 277
        '
        'rbnNoLevel5
        '
        Me.rbnNoLevel5.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.rbnNoLevel5.AutoSize = True
        Me.rbnNoLevel5.Location = New System.Drawing.Point(9, 183)
        Me.rbnNoLevel5.Name = "rbnNoLevel5"
        Me.rbnNoLevel5.Size = New System.Drawing.Size(14, 13)
        Me.rbnNoLevel5.TabIndex = 131
        Me.rbnNoLevel5.TabStop = True
        Me.rbnNoLevel5.UseVisualStyleBackColor = True
        '
        'rbnCode6Level5
        '
        Me.rbnCode6Level5.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.rbnCode6Level5.AutoSize = True
        Me.rbnCode6Level5.Location = New System.Drawing.Point(9, 140)
        Me.rbnCode6Level5.Name = "rbnCode6Level5"
        Me.rbnCode6Level5.Size = New System.Drawing.Size(14, 13)
        Me.rbnCode6Level5.TabIndex = 130
        Me.rbnCode6Level5.TabStop = True
        Me.rbnCode6Level5.UseVisualStyleBackColor = True
        '
        'rbnCode5Level5
        '
        Me.rbnCode5Level5.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.rbnCode5Level5.AutoSize = True
        Me.rbnCode5Level5.Location = New System.Drawing.Point(9, 114)
        Me.rbnCode5Level5.Name = "rbnCode5Level5"
        Me.rbnCode5Level5.Size = New System.Drawing.Size(14, 13)
        Me.rbnCode5Level5.TabIndex = 129
        Me.rbnCode5Level5.TabStop = True
        Me.rbnCode5Level5.UseVisualStyleBackColor = True
        '
        'rbnCode4Level5
        '
        Me.rbnCode4Level5.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.rbnCode4Level5.AutoSize = True
        Me.rbnCode4Level5.Location = New System.Drawing.Point(9, 87)
        Me.rbnCode4Level5.Name = "rbnCode4Level5"
        Me.rbnCode4Level5.Size = New System.Drawing.Size(14, 13)
        Me.rbnCode4Level5.TabIndex = 128
        Me.rbnCode4Level5.TabStop = True
        Me.rbnCode4Level5.UseVisualStyleBackColor = True
        '
        'rbnCode3Level5
        '
        Me.rbnCode3Level5.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.rbnCode3Level5.AutoSize = True
        Me.rbnCode3Level5.Location = New System.Drawing.Point(9, 62)
        Me.rbnCode3Level5.Name = "rbnCode3Level5"
        Me.rbnCode3Level5.Size = New System.Drawing.Size(14, 13)
        Me.rbnCode3Level5.TabIndex = 127
        Me.rbnCode3Level5.TabStop = True
        Me.rbnCode3Level5.UseVisualStyleBackColor = True
        '
        'rbnCode2Level5
        '
        Me.rbnCode2Level5.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.rbnCode2Level5.AutoSize = True
        Me.rbnCode2Level5.Location = New System.Drawing.Point(9, 35)
        Me.rbnCode2Level5.Name = "rbnCode2Level5"
        Me.rbnCode2Level5.Size = New System.Drawing.Size(14, 13)
        Me.rbnCode2Level5.TabIndex = 126
        Me.rbnCode2Level5.TabStop = True
        Me.rbnCode2Level5.UseVisualStyleBackColor = True
        '
        'rbnCode1Level5
        '
        Me.rbnCode1Level5.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.rbnCode1Level5.AutoSize = True
        Me.rbnCode1Level5.Location = New System.Drawing.Point(9, 10)
        Me.rbnCode1Level5.Name = "rbnCode1Level5"
        Me.rbnCode1Level5.Size = New System.Drawing.Size(14, 13)
        Me.rbnCode1Level5.TabIndex = 125
        Me.rbnCode1Level5.TabStop = True
        Me.rbnCode1Level5.UseVisualStyleBackColor = True
        '
        'rbnNoLevel1
        '
        Me.rbnNoLevel1.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.rbnNoLevel1.AutoSize = True
        Me.rbnNoLevel1.Location = New System.Drawing.Point(9, 183)
        Me.rbnNoLevel1.Name = "rbnNoLevel1"
        Me.rbnNoLevel1.Size = New System.Drawing.Size(14, 13)
        Me.rbnNoLevel1.TabIndex = 52
        Me.rbnNoLevel1.TabStop = True
        Me.rbnNoLevel1.UseVisualStyleBackColor = True
        '
        'rbnCode2Level1
        '
        Me.rbnCode2Level1.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.rbnCode2Level1.AutoSize = True
        Me.rbnCode2Level1.Location = New System.Drawing.Point(9, 35)
        Me.rbnCode2Level1.Name = "rbnCode2Level1"
        Me.rbnCode2Level1.Size = New System.Drawing.Size(14, 13)
        Me.rbnCode2Level1.TabIndex = 47
        Me.rbnCode2Level1.TabStop = True
        Me.rbnCode2Level1.UseVisualStyleBackColor = True
        '
        'rbnCode1Level1
        '
        Me.rbnCode1Level1.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.rbnCode1Level1.AutoSize = True
        Me.rbnCode1Level1.Location = New System.Drawing.Point(9, 10)
        Me.rbnCode1Level1.Name = "rbnCode1Level1"
        Me.rbnCode1Level1.Size = New System.Drawing.Size(14, 13)
        Me.rbnCode1Level1.TabIndex = 46
        Me.rbnCode1Level1.TabStop = True
        Me.rbnCode1Level1.UseVisualStyleBackColor = True
        '
        'gbxLevel6
        '
        Me.gbxLevel6.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.gbxLevel6.Controls.Add(Me.rbnNoLevel6)
        Me.gbxLevel6.Controls.Add(Me.rbnCode6Level6)
        Me.gbxLevel6.Controls.Add(Me.rbnCode4Level6)
        Me.gbxLevel6.Controls.Add(Me.rbnCode3Level6)
        Me.gbxLevel6.Controls.Add(Me.rbnCode2Level6)
        Me.gbxLevel6.Controls.Add(Me.rbnCode1Level6)
        Me.gbxLevel6.Controls.Add(Me.rbnCode5Level6)
        Me.gbxLevel6.Location = New System.Drawing.Point(491, 57)
        Me.gbxLevel6.Name = "gbxLevel6"
        Me.gbxLevel6.Size = New System.Drawing.Size(31, 208)
        Me.gbxLevel6.TabIndex = 278
        '
        'rbnNoLevel6
        '
        Me.rbnNoLevel6.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.rbnNoLevel6.AutoSize = True
        Me.rbnNoLevel6.Location = New System.Drawing.Point(9, 183)
        Me.rbnNoLevel6.Name = "rbnNoLevel6"
        Me.rbnNoLevel6.Size = New System.Drawing.Size(14, 13)
        Me.rbnNoLevel6.TabIndex = 151
        Me.rbnNoLevel6.TabStop = True
        Me.rbnNoLevel6.UseVisualStyleBackColor = True
        '
        'rbnCode6Level6
        '
        Me.rbnCode6Level6.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.rbnCode6Level6.AutoSize = True
        Me.rbnCode6Level6.Location = New System.Drawing.Point(9, 140)
        Me.rbnCode6Level6.Name = "rbnCode6Level6"
        Me.rbnCode6Level6.Size = New System.Drawing.Size(14, 13)
        Me.rbnCode6Level6.TabIndex = 150
        Me.rbnCode6Level6.TabStop = True
        Me.rbnCode6Level6.UseVisualStyleBackColor = True
        '
        'rbnCode4Level6
        '
        Me.rbnCode4Level6.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.rbnCode4Level6.AutoSize = True
        Me.rbnCode4Level6.Location = New System.Drawing.Point(9, 87)
        Me.rbnCode4Level6.Name = "rbnCode4Level6"
        Me.rbnCode4Level6.Size = New System.Drawing.Size(14, 13)
        Me.rbnCode4Level6.TabIndex = 148
        Me.rbnCode4Level6.TabStop = True
        Me.rbnCode4Level6.UseVisualStyleBackColor = True
        '
        'rbnCode3Level6
        '
        Me.rbnCode3Level6.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.rbnCode3Level6.AutoSize = True
        Me.rbnCode3Level6.Location = New System.Drawing.Point(9, 62)
        Me.rbnCode3Level6.Name = "rbnCode3Level6"
        Me.rbnCode3Level6.Size = New System.Drawing.Size(14, 13)
        Me.rbnCode3Level6.TabIndex = 147
        Me.rbnCode3Level6.TabStop = True
        Me.rbnCode3Level6.UseVisualStyleBackColor = True
        '
        'rbnCode2Level6
        '
        Me.rbnCode2Level6.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.rbnCode2Level6.AutoSize = True
        Me.rbnCode2Level6.Location = New System.Drawing.Point(9, 35)
        Me.rbnCode2Level6.Name = "rbnCode2Level6"
        Me.rbnCode2Level6.Size = New System.Drawing.Size(14, 13)
        Me.rbnCode2Level6.TabIndex = 146
        Me.rbnCode2Level6.TabStop = True
        Me.rbnCode2Level6.UseVisualStyleBackColor = True
        '
        'rbnCode1Level6
        '
        Me.rbnCode1Level6.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.rbnCode1Level6.AutoSize = True
        Me.rbnCode1Level6.Location = New System.Drawing.Point(9, 10)
        Me.rbnCode1Level6.Name = "rbnCode1Level6"
        Me.rbnCode1Level6.Size = New System.Drawing.Size(14, 13)
        Me.rbnCode1Level6.TabIndex = 145
        Me.rbnCode1Level6.TabStop = True
        Me.rbnCode1Level6.UseVisualStyleBackColor = True
        '
        'rbnCode5Level6
        '
        Me.rbnCode5Level6.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.rbnCode5Level6.AutoSize = True
        Me.rbnCode5Level6.Location = New System.Drawing.Point(9, 114)
        Me.rbnCode5Level6.Name = "rbnCode5Level6"
        Me.rbnCode5Level6.Size = New System.Drawing.Size(14, 13)
        Me.rbnCode5Level6.TabIndex = 149
        Me.rbnCode5Level6.TabStop = True
        Me.rbnCode5Level6.UseVisualStyleBackColor = True
        '
        'TableLayoutPanel1
        '
        Me.TableLayoutPanel1.CellBorderStyle = System.Windows.Forms.TableLayoutPanelCellBorderStyle.[Single]
        Me.TableLayoutPanel1.ColumnCount = 2
        Me.TableLayoutPanel1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 42.93785!))
        Me.TableLayoutPanel1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 57.06215!))
        Me.TableLayoutPanel1.Controls.Add(Me.Label21, 0, 2)
        Me.TableLayoutPanel1.Controls.Add(Me.Label20, 0, 1)
        Me.TableLayoutPanel1.Controls.Add(Me.Label19, 0, 0)
        Me.TableLayoutPanel1.Controls.Add(Me.Label35, 0, 3)
        Me.TableLayoutPanel1.Controls.Add(Me.Label36, 0, 4)
        Me.TableLayoutPanel1.Controls.Add(Me.Label37, 0, 5)
        Me.TableLayoutPanel1.Controls.Add(Me.txtCode1, 1, 0)
        Me.TableLayoutPanel1.Controls.Add(Me.txtCode2, 1, 1)
        Me.TableLayoutPanel1.Controls.Add(Me.txtCode3, 1, 2)
        Me.TableLayoutPanel1.Controls.Add(Me.txtCode4, 1, 3)
        Me.TableLayoutPanel1.Controls.Add(Me.txtCode5, 1, 4)
        Me.TableLayoutPanel1.Controls.Add(Me.txtCode6, 1, 5)
        Me.TableLayoutPanel1.Location = New System.Drawing.Point(7, 57)
        Me.TableLayoutPanel1.Name = "TableLayoutPanel1"
        Me.TableLayoutPanel1.RowCount = 7
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 25.0!))
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 25.0!))
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 25.0!))
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 25.0!))
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 25.0!))
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 25.0!))
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 25.0!))
        Me.TableLayoutPanel1.Size = New System.Drawing.Size(178, 158)
        Me.TableLayoutPanel1.TabIndex = 268
        '
        'gbxPrimary
        '
        Me.gbxPrimary.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.gbxPrimary.Controls.Add(Me.rbnNoLevel1)
        Me.gbxPrimary.Controls.Add(Me.rbnCode6Level1)
        Me.gbxPrimary.Controls.Add(Me.rbnCode5Level1)
        Me.gbxPrimary.Controls.Add(Me.rbnCode4Level1)
        Me.gbxPrimary.Controls.Add(Me.rbnCode3Level1)
        Me.gbxPrimary.Controls.Add(Me.rbnCode2Level1)
        Me.gbxPrimary.Controls.Add(Me.rbnCode1Level1)
        Me.gbxPrimary.Location = New System.Drawing.Point(196, 57)
        Me.gbxPrimary.Name = "gbxPrimary"
        Me.gbxPrimary.Size = New System.Drawing.Size(31, 208)
        Me.gbxPrimary.TabIndex = 273
        '
        'rbnCode6Level1
        '
        Me.rbnCode6Level1.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.rbnCode6Level1.AutoSize = True
        Me.rbnCode6Level1.Location = New System.Drawing.Point(9, 140)
        Me.rbnCode6Level1.Name = "rbnCode6Level1"
        Me.rbnCode6Level1.Size = New System.Drawing.Size(14, 13)
        Me.rbnCode6Level1.TabIndex = 51
        Me.rbnCode6Level1.TabStop = True
        Me.rbnCode6Level1.UseVisualStyleBackColor = True
        '
        'rbnCode5Level1
        '
        Me.rbnCode5Level1.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.rbnCode5Level1.AutoSize = True
        Me.rbnCode5Level1.Location = New System.Drawing.Point(9, 114)
        Me.rbnCode5Level1.Name = "rbnCode5Level1"
        Me.rbnCode5Level1.Size = New System.Drawing.Size(14, 13)
        Me.rbnCode5Level1.TabIndex = 50
        Me.rbnCode5Level1.TabStop = True
        Me.rbnCode5Level1.UseVisualStyleBackColor = True
        '
        'gbxLevel2
        '
        Me.gbxLevel2.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.gbxLevel2.Controls.Add(Me.rbnNoLevel2)
        Me.gbxLevel2.Controls.Add(Me.rbnCode6Level2)
        Me.gbxLevel2.Controls.Add(Me.rbnCode5Level2)
        Me.gbxLevel2.Controls.Add(Me.rbnCode4Level2)
        Me.gbxLevel2.Controls.Add(Me.rbnCode3Level2)
        Me.gbxLevel2.Controls.Add(Me.rbnCode2Level2)
        Me.gbxLevel2.Controls.Add(Me.rbnCode1Level2)
        Me.gbxLevel2.Location = New System.Drawing.Point(255, 57)
        Me.gbxLevel2.Name = "gbxLevel2"
        Me.gbxLevel2.Size = New System.Drawing.Size(31, 208)
        Me.gbxLevel2.TabIndex = 274
        '
        'rbnNoLevel2
        '
        Me.rbnNoLevel2.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.rbnNoLevel2.AutoSize = True
        Me.rbnNoLevel2.Location = New System.Drawing.Point(9, 183)
        Me.rbnNoLevel2.Name = "rbnNoLevel2"
        Me.rbnNoLevel2.Size = New System.Drawing.Size(14, 13)
        Me.rbnNoLevel2.TabIndex = 72
        Me.rbnNoLevel2.TabStop = True
        Me.rbnNoLevel2.UseVisualStyleBackColor = True
        '
        'rbnCode6Level2
        '
        Me.rbnCode6Level2.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.rbnCode6Level2.AutoSize = True
        Me.rbnCode6Level2.Location = New System.Drawing.Point(9, 140)
        Me.rbnCode6Level2.Name = "rbnCode6Level2"
        Me.rbnCode6Level2.Size = New System.Drawing.Size(14, 13)
        Me.rbnCode6Level2.TabIndex = 71
        Me.rbnCode6Level2.TabStop = True
        Me.rbnCode6Level2.UseVisualStyleBackColor = True
        '
        'rbnCode5Level2
        '
        Me.rbnCode5Level2.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.rbnCode5Level2.AutoSize = True
        Me.rbnCode5Level2.Location = New System.Drawing.Point(9, 114)
        Me.rbnCode5Level2.Name = "rbnCode5Level2"
        Me.rbnCode5Level2.Size = New System.Drawing.Size(14, 13)
        Me.rbnCode5Level2.TabIndex = 70
        Me.rbnCode5Level2.TabStop = True
        Me.rbnCode5Level2.UseVisualStyleBackColor = True
        '
        'rbnCode4Level2
        '
        Me.rbnCode4Level2.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.rbnCode4Level2.AutoSize = True
        Me.rbnCode4Level2.Location = New System.Drawing.Point(9, 87)
        Me.rbnCode4Level2.Name = "rbnCode4Level2"
        Me.rbnCode4Level2.Size = New System.Drawing.Size(14, 13)
        Me.rbnCode4Level2.TabIndex = 69
        Me.rbnCode4Level2.TabStop = True
        Me.rbnCode4Level2.UseVisualStyleBackColor = True
        '
        'rbnCode3Level2
        '
        Me.rbnCode3Level2.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.rbnCode3Level2.AutoSize = True
        Me.rbnCode3Level2.Location = New System.Drawing.Point(9, 62)
        Me.rbnCode3Level2.Name = "rbnCode3Level2"
        Me.rbnCode3Level2.Size = New System.Drawing.Size(14, 13)
        Me.rbnCode3Level2.TabIndex = 68
        Me.rbnCode3Level2.TabStop = True
        Me.rbnCode3Level2.UseVisualStyleBackColor = True
        '
        'rbnCode2Level2
        '
        Me.rbnCode2Level2.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.rbnCode2Level2.AutoSize = True
        Me.rbnCode2Level2.Location = New System.Drawing.Point(9, 35)
        Me.rbnCode2Level2.Name = "rbnCode2Level2"
        Me.rbnCode2Level2.Size = New System.Drawing.Size(14, 13)
        Me.rbnCode2Level2.TabIndex = 67
        Me.rbnCode2Level2.TabStop = True
        Me.rbnCode2Level2.UseVisualStyleBackColor = True
        '
        'rbnCode1Level2
        '
        Me.rbnCode1Level2.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.rbnCode1Level2.AutoSize = True
        Me.rbnCode1Level2.Location = New System.Drawing.Point(9, 10)
        Me.rbnCode1Level2.Name = "rbnCode1Level2"
        Me.rbnCode1Level2.Size = New System.Drawing.Size(14, 13)
        Me.rbnCode1Level2.TabIndex = 66
        Me.rbnCode1Level2.TabStop = True
        Me.rbnCode1Level2.UseVisualStyleBackColor = True
        '
        'Label51
        '
        Me.Label51.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label51.Location = New System.Drawing.Point(488, 11)
        Me.Label51.Name = "Label51"
        Me.Label51.Size = New System.Drawing.Size(60, 43)
        Me.Label51.TabIndex = 261
        Me.Label51.Text = "Sub Group Level 6"
        '
        'gbxLevel3
        '
        Me.gbxLevel3.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.gbxLevel3.Controls.Add(Me.rbnNoLevel3)
        Me.gbxLevel3.Controls.Add(Me.rbnCode6Level3)
        Me.gbxLevel3.Controls.Add(Me.rbnCode5Level3)
        Me.gbxLevel3.Controls.Add(Me.rbnCode4Level3)
        Me.gbxLevel3.Controls.Add(Me.rbnCode3Level3)
        Me.gbxLevel3.Controls.Add(Me.rbnCode2Level3)
        Me.gbxLevel3.Controls.Add(Me.rbnCode1Level3)
        Me.gbxLevel3.Location = New System.Drawing.Point(314, 57)
        Me.gbxLevel3.Name = "gbxLevel3"
        Me.gbxLevel3.Size = New System.Drawing.Size(31, 208)
        Me.gbxLevel3.TabIndex = 275
        '
        'rbnNoLevel3
        '
        Me.rbnNoLevel3.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.rbnNoLevel3.AutoSize = True
        Me.rbnNoLevel3.Location = New System.Drawing.Point(9, 183)
        Me.rbnNoLevel3.Name = "rbnNoLevel3"
        Me.rbnNoLevel3.Size = New System.Drawing.Size(14, 13)
        Me.rbnNoLevel3.TabIndex = 92
        Me.rbnNoLevel3.TabStop = True
        Me.rbnNoLevel3.UseVisualStyleBackColor = True
        '
        'rbnCode6Level3
        '
        Me.rbnCode6Level3.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.rbnCode6Level3.AutoSize = True
        Me.rbnCode6Level3.Location = New System.Drawing.Point(9, 140)
        Me.rbnCode6Level3.Name = "rbnCode6Level3"
        Me.rbnCode6Level3.Size = New System.Drawing.Size(14, 13)
        Me.rbnCode6Level3.TabIndex = 91
        Me.rbnCode6Level3.TabStop = True
        Me.rbnCode6Level3.UseVisualStyleBackColor = True
        '
        'rbnCode5Level3
        '
        Me.rbnCode5Level3.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.rbnCode5Level3.AutoSize = True
        Me.rbnCode5Level3.Location = New System.Drawing.Point(9, 114)
        Me.rbnCode5Level3.Name = "rbnCode5Level3"
        Me.rbnCode5Level3.Size = New System.Drawing.Size(14, 13)
        Me.rbnCode5Level3.TabIndex = 90
        Me.rbnCode5Level3.TabStop = True
        Me.rbnCode5Level3.UseVisualStyleBackColor = True
        '
        'rbnCode4Level3
        '
        Me.rbnCode4Level3.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.rbnCode4Level3.AutoSize = True
        Me.rbnCode4Level3.Location = New System.Drawing.Point(9, 87)
        Me.rbnCode4Level3.Name = "rbnCode4Level3"
        Me.rbnCode4Level3.Size = New System.Drawing.Size(14, 13)
        Me.rbnCode4Level3.TabIndex = 89
        Me.rbnCode4Level3.TabStop = True
        Me.rbnCode4Level3.UseVisualStyleBackColor = True
        '
        'rbnCode3Level3
        '
        Me.rbnCode3Level3.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.rbnCode3Level3.AutoSize = True
        Me.rbnCode3Level3.Location = New System.Drawing.Point(9, 62)
        Me.rbnCode3Level3.Name = "rbnCode3Level3"
        Me.rbnCode3Level3.Size = New System.Drawing.Size(14, 13)
        Me.rbnCode3Level3.TabIndex = 88
        Me.rbnCode3Level3.TabStop = True
        Me.rbnCode3Level3.UseVisualStyleBackColor = True
        '
        'rbnCode2Level3
        '
        Me.rbnCode2Level3.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.rbnCode2Level3.AutoSize = True
        Me.rbnCode2Level3.Location = New System.Drawing.Point(9, 35)
        Me.rbnCode2Level3.Name = "rbnCode2Level3"
        Me.rbnCode2Level3.Size = New System.Drawing.Size(14, 13)
        Me.rbnCode2Level3.TabIndex = 87
        Me.rbnCode2Level3.TabStop = True
        Me.rbnCode2Level3.UseVisualStyleBackColor = True
        '
        'rbnCode1Level3
        '
        Me.rbnCode1Level3.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.rbnCode1Level3.AutoSize = True
        Me.rbnCode1Level3.Location = New System.Drawing.Point(9, 10)
        Me.rbnCode1Level3.Name = "rbnCode1Level3"
        Me.rbnCode1Level3.Size = New System.Drawing.Size(14, 13)
        Me.rbnCode1Level3.TabIndex = 86
        Me.rbnCode1Level3.TabStop = True
        Me.rbnCode1Level3.UseVisualStyleBackColor = True
        '
        'Label50
        '
        Me.Label50.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label50.Location = New System.Drawing.Point(429, 11)
        Me.Label50.Name = "Label50"
        Me.Label50.Size = New System.Drawing.Size(60, 43)
        Me.Label50.TabIndex = 262
        Me.Label50.Text = "Sub Group Level 5"
        '
        'Label49
        '
        Me.Label49.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label49.Location = New System.Drawing.Point(370, 11)
        Me.Label49.Name = "Label49"
        Me.Label49.Size = New System.Drawing.Size(60, 43)
        Me.Label49.TabIndex = 266
        Me.Label49.Text = "Sub Group Level 4"
        '
        'Label48
        '
        Me.Label48.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label48.Location = New System.Drawing.Point(311, 11)
        Me.Label48.Name = "Label48"
        Me.Label48.Size = New System.Drawing.Size(60, 43)
        Me.Label48.TabIndex = 270
        Me.Label48.Text = "Sub Group Level 3"
        '
        'Label47
        '
        Me.Label47.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label47.Location = New System.Drawing.Point(252, 11)
        Me.Label47.Name = "Label47"
        Me.Label47.Size = New System.Drawing.Size(60, 43)
        Me.Label47.TabIndex = 269
        Me.Label47.Text = "Sub Group Level 2"
        '
        'lblPrimary
        '
        Me.lblPrimary.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblPrimary.Location = New System.Drawing.Point(193, 11)
        Me.lblPrimary.Name = "lblPrimary"
        Me.lblPrimary.Size = New System.Drawing.Size(60, 43)
        Me.lblPrimary.TabIndex = 267
        Me.lblPrimary.Text = "Primary Group Level 1"
        '
        'Label4
        '
        Me.Label4.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label4.Location = New System.Drawing.Point(90, 37)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(77, 16)
        Me.Label4.TabIndex = 272
        Me.Label4.Text = "Code Name"
        '
        'Label52
        '
        Me.Label52.AutoSize = True
        Me.Label52.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label52.Location = New System.Drawing.Point(42, 241)
        Me.Label52.Name = "Label52"
        Me.Label52.Size = New System.Drawing.Size(148, 13)
        Me.Label52.TabIndex = 263
        Me.Label52.Text = "No Grouping At Level -->"
        '
        'btnSaveClose
        '
        Me.btnSaveClose.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnSaveClose.Location = New System.Drawing.Point(479, 271)
        Me.btnSaveClose.Name = "btnSaveClose"
        Me.btnSaveClose.Size = New System.Drawing.Size(66, 30)
        Me.btnSaveClose.TabIndex = 281
        Me.btnSaveClose.Text = "OK"
        Me.btnSaveClose.UseVisualStyleBackColor = True
        '
        'OpenFileDialog
        '
        Me.OpenFileDialog.DefaultExt = "*.mpp"
        Me.OpenFileDialog.Filter = "MS Project Files (*.mpp)|*.mpp|All Files (*.*)|*.*"
        '
        'Label2
        '
        Me.Label2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.Location = New System.Drawing.Point(6, 28)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(79, 28)
        Me.Label2.TabIndex = 271
        Me.Label2.Text = "P3 Search Code"
        '
        'ShapeContainer1
        '
        Me.ShapeContainer1.Location = New System.Drawing.Point(0, 0)
        Me.ShapeContainer1.Margin = New System.Windows.Forms.Padding(0)
        Me.ShapeContainer1.Name = "ShapeContainer1"
        Me.ShapeContainer1.Shapes.AddRange(New Microsoft.VisualBasic.PowerPacks.Shape() {Me.LineShape7, Me.LineShape6, Me.LineShape5, Me.LineShape4, Me.LineShape3, Me.LineShape2, Me.LineShape1})
        Me.ShapeContainer1.Size = New System.Drawing.Size(551, 303)
        Me.ShapeContainer1.TabIndex = 282
        Me.ShapeContainer1.TabStop = False
        '
        'LineShape7
        '
        Me.LineShape7.Name = "LineShape7"
        Me.LineShape7.X1 = 176
        Me.LineShape7.X2 = 497
        Me.LineShape7.Y1 = 214
        Me.LineShape7.Y2 = 214
        '
        'LineShape6
        '
        Me.LineShape6.BorderStyle = System.Drawing.Drawing2D.DashStyle.Dash
        Me.LineShape6.Name = "LineShape6"
        Me.LineShape6.X1 = 178
        Me.LineShape6.X2 = 496
        Me.LineShape6.Y1 = 187
        Me.LineShape6.Y2 = 187
        '
        'LineShape5
        '
        Me.LineShape5.BorderStyle = System.Drawing.Drawing2D.DashStyle.Dash
        Me.LineShape5.Name = "LineShape5"
        Me.LineShape5.X1 = 173
        Me.LineShape5.X2 = 499
        Me.LineShape5.Y1 = 161
        Me.LineShape5.Y2 = 161
        '
        'LineShape4
        '
        Me.LineShape4.Name = "LineShape4"
        Me.LineShape4.X1 = 127
        Me.LineShape4.X2 = 510
        Me.LineShape4.Y1 = 57
        Me.LineShape4.Y2 = 57
        '
        'LineShape3
        '
        Me.LineShape3.BorderStyle = System.Drawing.Drawing2D.DashStyle.Dash
        Me.LineShape3.Name = "LineShape3"
        Me.LineShape3.X1 = 173
        Me.LineShape3.X2 = 498
        Me.LineShape3.Y1 = 135
        Me.LineShape3.Y2 = 135
        '
        'LineShape2
        '
        Me.LineShape2.BorderStyle = System.Drawing.Drawing2D.DashStyle.Dash
        Me.LineShape2.Name = "LineShape2"
        Me.LineShape2.X1 = 167
        Me.LineShape2.X2 = 500
        Me.LineShape2.Y1 = 109
        Me.LineShape2.Y2 = 109
        '
        'LineShape1
        '
        Me.LineShape1.BorderStyle = System.Drawing.Drawing2D.DashStyle.Dash
        Me.LineShape1.Name = "LineShape1"
        Me.LineShape1.X1 = 176
        Me.LineShape1.X2 = 512
        Me.LineShape1.Y1 = 83
        Me.LineShape1.Y2 = 83
        '
        'chkUseP3SearchCodes
        '
        Me.chkUseP3SearchCodes.AutoSize = True
        Me.chkUseP3SearchCodes.Location = New System.Drawing.Point(10, 279)
        Me.chkUseP3SearchCodes.Name = "chkUseP3SearchCodes"
        Me.chkUseP3SearchCodes.Size = New System.Drawing.Size(302, 17)
        Me.chkUseP3SearchCodes.TabIndex = 283
        Me.chkUseP3SearchCodes.Text = "Use P3 Search Codes to Create DalreLia Activity Bands"
        Me.chkUseP3SearchCodes.UseVisualStyleBackColor = True
        '
        'frmImportP3MapGrouping
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(551, 303)
        Me.Controls.Add(Me.chkUseP3SearchCodes)
        Me.Controls.Add(Me.gbxLevel4)
        Me.Controls.Add(Me.gbxLevel5)
        Me.Controls.Add(Me.gbxLevel6)
        Me.Controls.Add(Me.TableLayoutPanel1)
        Me.Controls.Add(Me.gbxPrimary)
        Me.Controls.Add(Me.gbxLevel2)
        Me.Controls.Add(Me.Label51)
        Me.Controls.Add(Me.gbxLevel3)
        Me.Controls.Add(Me.Label50)
        Me.Controls.Add(Me.Label49)
        Me.Controls.Add(Me.Label48)
        Me.Controls.Add(Me.Label47)
        Me.Controls.Add(Me.lblPrimary)
        Me.Controls.Add(Me.Label4)
        Me.Controls.Add(Me.Label52)
        Me.Controls.Add(Me.btnSaveClose)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.ShapeContainer1)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Name = "frmImportP3MapGrouping"
        Me.Text = "P3 Search Code Conversion to DalreLia Bands"
        Me.gbxLevel4.ResumeLayout(False)
        Me.gbxLevel4.PerformLayout()
        Me.gbxLevel5.ResumeLayout(False)
        Me.gbxLevel5.PerformLayout()
        Me.gbxLevel6.ResumeLayout(False)
        Me.gbxLevel6.PerformLayout()
        Me.TableLayoutPanel1.ResumeLayout(False)
        Me.TableLayoutPanel1.PerformLayout()
        Me.gbxPrimary.ResumeLayout(False)
        Me.gbxPrimary.PerformLayout()
        Me.gbxLevel2.ResumeLayout(False)
        Me.gbxLevel2.PerformLayout()
        Me.gbxLevel3.ResumeLayout(False)
        Me.gbxLevel3.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents Label21 As System.Windows.Forms.Label
    Friend WithEvents Label20 As System.Windows.Forms.Label
    Friend WithEvents rbnCode3Level1 As System.Windows.Forms.RadioButton
    Friend WithEvents Label19 As System.Windows.Forms.Label
    Friend WithEvents Label35 As System.Windows.Forms.Label
    Friend WithEvents Label36 As System.Windows.Forms.Label
    Friend WithEvents Label37 As System.Windows.Forms.Label
    Friend WithEvents gbxLevel4 As System.Windows.Forms.Panel
    Friend WithEvents rbnNoLevel4 As System.Windows.Forms.RadioButton
    Friend WithEvents rbnCode6Level4 As System.Windows.Forms.RadioButton
    Friend WithEvents rbnCode5Level4 As System.Windows.Forms.RadioButton
    Friend WithEvents rbnCode4Level4 As System.Windows.Forms.RadioButton
    Friend WithEvents rbnCode3Level4 As System.Windows.Forms.RadioButton
    Friend WithEvents rbnCode2Level4 As System.Windows.Forms.RadioButton
    Friend WithEvents rbnCode1Level4 As System.Windows.Forms.RadioButton
    Friend WithEvents txtCode1 As System.Windows.Forms.TextBox
    Friend WithEvents txtCode2 As System.Windows.Forms.TextBox
    Friend WithEvents rbnCode4Level1 As System.Windows.Forms.RadioButton
    Friend WithEvents txtCode3 As System.Windows.Forms.TextBox
    Friend WithEvents txtCode4 As System.Windows.Forms.TextBox
    Friend WithEvents txtCode5 As System.Windows.Forms.TextBox
    Friend WithEvents txtCode6 As System.Windows.Forms.TextBox
    Friend WithEvents gbxLevel5 As System.Windows.Forms.Panel
    Friend WithEvents rbnNoLevel5 As System.Windows.Forms.RadioButton
    Friend WithEvents rbnCode6Level5 As System.Windows.Forms.RadioButton
    Friend WithEvents rbnCode5Level5 As System.Windows.Forms.RadioButton
    Friend WithEvents rbnCode4Level5 As System.Windows.Forms.RadioButton
    Friend WithEvents rbnCode3Level5 As System.Windows.Forms.RadioButton
    Friend WithEvents rbnCode2Level5 As System.Windows.Forms.RadioButton
    Friend WithEvents rbnCode1Level5 As System.Windows.Forms.RadioButton
    Friend WithEvents rbnNoLevel1 As System.Windows.Forms.RadioButton
    Friend WithEvents rbnCode2Level1 As System.Windows.Forms.RadioButton
    Friend WithEvents rbnCode1Level1 As System.Windows.Forms.RadioButton
    Friend WithEvents gbxLevel6 As System.Windows.Forms.Panel
    Friend WithEvents rbnNoLevel6 As System.Windows.Forms.RadioButton
    Friend WithEvents rbnCode6Level6 As System.Windows.Forms.RadioButton
    Friend WithEvents rbnCode4Level6 As System.Windows.Forms.RadioButton
    Friend WithEvents rbnCode3Level6 As System.Windows.Forms.RadioButton
    Friend WithEvents rbnCode2Level6 As System.Windows.Forms.RadioButton
    Friend WithEvents rbnCode1Level6 As System.Windows.Forms.RadioButton
    Friend WithEvents rbnCode5Level6 As System.Windows.Forms.RadioButton
    Friend WithEvents TableLayoutPanel1 As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents gbxPrimary As System.Windows.Forms.Panel
    Friend WithEvents rbnCode6Level1 As System.Windows.Forms.RadioButton
    Friend WithEvents rbnCode5Level1 As System.Windows.Forms.RadioButton
    Friend WithEvents gbxLevel2 As System.Windows.Forms.Panel
    Friend WithEvents rbnNoLevel2 As System.Windows.Forms.RadioButton
    Friend WithEvents rbnCode6Level2 As System.Windows.Forms.RadioButton
    Friend WithEvents rbnCode5Level2 As System.Windows.Forms.RadioButton
    Friend WithEvents rbnCode4Level2 As System.Windows.Forms.RadioButton
    Friend WithEvents rbnCode3Level2 As System.Windows.Forms.RadioButton
    Friend WithEvents rbnCode2Level2 As System.Windows.Forms.RadioButton
    Friend WithEvents rbnCode1Level2 As System.Windows.Forms.RadioButton
    Friend WithEvents Label51 As System.Windows.Forms.Label
    Friend WithEvents gbxLevel3 As System.Windows.Forms.Panel
    Friend WithEvents rbnNoLevel3 As System.Windows.Forms.RadioButton
    Friend WithEvents rbnCode6Level3 As System.Windows.Forms.RadioButton
    Friend WithEvents rbnCode5Level3 As System.Windows.Forms.RadioButton
    Friend WithEvents rbnCode4Level3 As System.Windows.Forms.RadioButton
    Friend WithEvents rbnCode3Level3 As System.Windows.Forms.RadioButton
    Friend WithEvents rbnCode2Level3 As System.Windows.Forms.RadioButton
    Friend WithEvents rbnCode1Level3 As System.Windows.Forms.RadioButton
    Friend WithEvents Label50 As System.Windows.Forms.Label
    Friend WithEvents Label49 As System.Windows.Forms.Label
    Friend WithEvents Label48 As System.Windows.Forms.Label
    Friend WithEvents Label47 As System.Windows.Forms.Label
    Friend WithEvents lblPrimary As System.Windows.Forms.Label
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents Label52 As System.Windows.Forms.Label
    Friend WithEvents btnSaveClose As System.Windows.Forms.Button
    Friend WithEvents OpenFileDialog As System.Windows.Forms.OpenFileDialog
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents ShapeContainer1 As Microsoft.VisualBasic.PowerPacks.ShapeContainer
    Friend WithEvents LineShape7 As Microsoft.VisualBasic.PowerPacks.LineShape
    Friend WithEvents LineShape6 As Microsoft.VisualBasic.PowerPacks.LineShape
    Friend WithEvents LineShape5 As Microsoft.VisualBasic.PowerPacks.LineShape
    Friend WithEvents LineShape4 As Microsoft.VisualBasic.PowerPacks.LineShape
    Friend WithEvents LineShape3 As Microsoft.VisualBasic.PowerPacks.LineShape
    Friend WithEvents LineShape2 As Microsoft.VisualBasic.PowerPacks.LineShape
    Friend WithEvents LineShape1 As Microsoft.VisualBasic.PowerPacks.LineShape
    Friend WithEvents chkUseP3SearchCodes As System.Windows.Forms.CheckBox

End Class
