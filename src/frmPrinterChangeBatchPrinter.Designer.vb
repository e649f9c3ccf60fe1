<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmPrinterChangeBatchPrinter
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmPrinterChangeBatchPrinter))
        Me.btnCancel = New System.Windows.Forms.Button()
        Me.btnOK = New System.Windows.Forms.Button()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.cboPrinter = New System.Windows.Forms.ComboBox()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.lvwPrintzones = New System.Windows.Forms.ListView()
        Me.colNumber = New System.Windows.Forms.ColumnHeader()
        Me.colBatch = New System.Windows.Forms.ColumnHeader()
        Me.colPrintZoneName = New System.Windows.Forms.ColumnHeader()
        Me.colPrinterName = New System.Windows.Forms.ColumnHeader()
        Me.colPageSize = New System.Windows.Forms.ColumnHeader()
        Me.cboPageSize = New System.Windows.Forms.ComboBox()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.SuspendLayout()
        '
        'btnCancel
        '
        Me.btnCancel.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnCancel.Location = New System.Drawing.Point(438, 335)
        Me.btnCancel.Name = "btnCancel"
        Me.btnCancel.Size = New System.Drawing.Size(83, 23)
        Me.btnCancel.TabIndex = 37
        Me.btnCancel.Text = "Cancel / Exit"
        Me.btnCancel.UseVisualStyleBackColor = True
        '
        'btnOK
        '
        Me.btnOK.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnOK.Location = New System.Drawing.Point(527, 335)
        Me.btnOK.Name = "btnOK"
        Me.btnOK.Size = New System.Drawing.Size(75, 23)
        Me.btnOK.TabIndex = 36
        Me.btnOK.Text = "OK"
        Me.btnOK.UseVisualStyleBackColor = True
        '
        'Label3
        '
        Me.Label3.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(5, 275)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(587, 13)
        Me.Label3.TabIndex = 35
        Me.Label3.Text = "Check the desired Print Zones Above, Select a Printer Below and Press OK.   Right" & _
            " Click Print Zone to Change Batch Print."
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Font = New System.Drawing.Font("Microsoft Sans Serif", 14.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.ForeColor = System.Drawing.Color.Red
        Me.Label2.Location = New System.Drawing.Point(4, 7)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(250, 24)
        Me.Label2.TabIndex = 33
        Me.Label2.Text = "Change Printzone Printer:"
        '
        'cboPrinter
        '
        Me.cboPrinter.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.cboPrinter.FormattingEnabled = True
        Me.cboPrinter.Location = New System.Drawing.Point(8, 310)
        Me.cboPrinter.Name = "cboPrinter"
        Me.cboPrinter.Size = New System.Drawing.Size(366, 21)
        Me.cboPrinter.TabIndex = 32
        '
        'Label1
        '
        Me.Label1.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(5, 294)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(65, 13)
        Me.Label1.TabIndex = 31
        Me.Label1.Text = "New Printer:"
        Me.Label1.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lvwPrintzones
        '
        Me.lvwPrintzones.CheckBoxes = True
        Me.lvwPrintzones.Columns.AddRange(New System.Windows.Forms.ColumnHeader() {Me.colNumber, Me.colBatch, Me.colPrintZoneName, Me.colPrinterName, Me.colPageSize})
        Me.lvwPrintzones.FullRowSelect = True
        Me.lvwPrintzones.Location = New System.Drawing.Point(8, 36)
        Me.lvwPrintzones.Name = "lvwPrintzones"
        Me.lvwPrintzones.Size = New System.Drawing.Size(596, 234)
        Me.lvwPrintzones.TabIndex = 38
        Me.lvwPrintzones.UseCompatibleStateImageBehavior = False
        Me.lvwPrintzones.View = System.Windows.Forms.View.Details
        '
        'colNumber
        '
        Me.colNumber.Text = "#"
        Me.colNumber.Width = 50
        '
        'colBatch
        '
        Me.colBatch.Text = "Batch"
        '
        'colPrintZoneName
        '
        Me.colPrintZoneName.Text = "Name"
        Me.colPrintZoneName.Width = 100
        '
        'colPrinterName
        '
        Me.colPrinterName.Text = "Printer"
        Me.colPrinterName.Width = 250
        '
        'colPageSize
        '
        Me.colPageSize.Text = "PageSize"
        Me.colPageSize.Width = 130
        '
        'cboPageSize
        '
        Me.cboPageSize.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cboPageSize.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cboPageSize.FormattingEnabled = True
        Me.cboPageSize.Location = New System.Drawing.Point(380, 310)
        Me.cboPageSize.Name = "cboPageSize"
        Me.cboPageSize.Size = New System.Drawing.Size(224, 21)
        Me.cboPageSize.TabIndex = 39
        Me.cboPageSize.TabStop = False
        '
        'Label4
        '
        Me.Label4.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.Label4.AutoSize = True
        Me.Label4.Location = New System.Drawing.Point(377, 294)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(58, 13)
        Me.Label4.TabIndex = 40
        Me.Label4.Text = "Page Size:"
        Me.Label4.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'frmPrinterChangeBatchPrinter
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(608, 363)
        Me.Controls.Add(Me.Label4)
        Me.Controls.Add(Me.cboPageSize)
        Me.Controls.Add(Me.lvwPrintzones)
        Me.Controls.Add(Me.btnCancel)
        Me.Controls.Add(Me.btnOK)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.cboPrinter)
        Me.Controls.Add(Me.Label1)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Name = "frmPrinterChangeBatchPrinter"
        Me.Text = "Change Batch Printers"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents btnCancel As System.Windows.Forms.Button
    Friend WithEvents btnOK As System.Windows.Forms.Button
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents cboPrinter As System.Windows.Forms.ComboBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents lvwPrintzones As System.Windows.Forms.ListView
    Friend WithEvents colNumber As System.Windows.Forms.ColumnHeader
    Friend WithEvents colPrintZoneName As System.Windows.Forms.ColumnHeader
    Friend WithEvents colPrinterName As System.Windows.Forms.ColumnHeader
    Friend WithEvents colPageSize As System.Windows.Forms.ColumnHeader
    Friend WithEvents colBatch As System.Windows.Forms.ColumnHeader
    Friend WithEvents cboPageSize As System.Windows.Forms.ComboBox
    Friend WithEvents Label4 As System.Windows.Forms.Label
End Class
