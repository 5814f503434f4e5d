<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class ReportSettings
    Inherits melralin.solutions.swfrmStandardSave.swfrmStandardSave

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
        Me.rbDxCodesInCol = New System.Windows.Forms.RadioButton
        Me.rbDxCodesInDesc = New System.Windows.Forms.RadioButton
        Me.cbShowProviderInfo = New C1.Win.C1Input.C1CheckBox
        Me.cbShowNpi = New C1.Win.C1Input.C1CheckBox
        Me.cbShowTaxRate = New C1.Win.C1Input.C1CheckBox
        Me.cbShowSalesTax = New C1.Win.C1Input.C1CheckBox
        Me.cbShowAmount = New C1.Win.C1Input.C1CheckBox
        Me.cbShowNextVisitDt = New C1.Win.C1Input.C1CheckBox
        Me.cbShowLicenseNum = New C1.Win.C1Input.C1CheckBox
        Me.cbShowDxCodes = New C1.Win.C1Input.C1CheckBox
        Me.cbShowCustomMsg = New C1.Win.C1Input.C1CheckBox
        Me.cbShowPatientSignature = New C1.Win.C1Input.C1CheckBox
        Me.cbShowConsent = New C1.Win.C1Input.C1CheckBox
        Me.cbShowCptCodes = New C1.Win.C1Input.C1CheckBox
        Me.pnlProviderInfo = New System.Windows.Forms.Panel
        Me.pnlDxCodes = New System.Windows.Forms.Panel
        Me.txtConsent = New Melralin.Solutions.swWindowControls.swTextBox
        Me.cbShowUnitPrice = New C1.Win.C1Input.C1CheckBox
        Me.pnlPrices = New System.Windows.Forms.Panel
        Me.rbInches = New System.Windows.Forms.RadioButton
        Me.rbCentimeters = New System.Windows.Forms.RadioButton
        Me.rbMillimeters = New System.Windows.Forms.RadioButton
        Me.txtFooterHeight = New Melralin.Solutions.swWindowControls.swTextBox
        Me.Label1 = New System.Windows.Forms.Label
        Me.GroupBox1 = New System.Windows.Forms.GroupBox
        Me.GroupBox2 = New System.Windows.Forms.GroupBox
        Me.GroupBox3 = New System.Windows.Forms.GroupBox
        Me.cbShowLogo = New C1.Win.C1Input.C1CheckBox
        Me.pnlStandard.SuspendLayout()
        CType(Me.myDataset, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.pnlProviderInfo.SuspendLayout()
        Me.pnlDxCodes.SuspendLayout()
        Me.pnlPrices.SuspendLayout()
        Me.GroupBox1.SuspendLayout()
        Me.GroupBox2.SuspendLayout()
        Me.GroupBox3.SuspendLayout()
        Me.SuspendLayout()
        '
        'pnlStandard
        '
        Me.pnlStandard.Size = New System.Drawing.Size(80, 643)
        '
        'rbDxCodesInCol
        '
        Me.rbDxCodesInCol.AutoSize = True
        Me.rbDxCodesInCol.BackColor = System.Drawing.Color.Transparent
        Me.rbDxCodesInCol.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.rbDxCodesInCol.Location = New System.Drawing.Point(3, 3)
        Me.rbDxCodesInCol.Name = "rbDxCodesInCol"
        Me.rbDxCodesInCol.Size = New System.Drawing.Size(173, 21)
        Me.rbDxCodesInCol.TabIndex = 0
        Me.rbDxCodesInCol.TabStop = True
        Me.rbDxCodesInCol.Text = "Show codes in columns"
        Me.rbDxCodesInCol.UseVisualStyleBackColor = False
        '
        'rbDxCodesInDesc
        '
        Me.rbDxCodesInDesc.AutoSize = True
        Me.rbDxCodesInDesc.BackColor = System.Drawing.Color.Transparent
        Me.rbDxCodesInDesc.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.rbDxCodesInDesc.Location = New System.Drawing.Point(3, 25)
        Me.rbDxCodesInDesc.Name = "rbDxCodesInDesc"
        Me.rbDxCodesInDesc.Size = New System.Drawing.Size(190, 21)
        Me.rbDxCodesInDesc.TabIndex = 1
        Me.rbDxCodesInDesc.TabStop = True
        Me.rbDxCodesInDesc.Text = "Show codes in description"
        Me.rbDxCodesInDesc.UseVisualStyleBackColor = False
        '
        'cbShowProviderInfo
        '
        Me.cbShowProviderInfo.BackColor = System.Drawing.Color.Transparent
        Me.cbShowProviderInfo.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.cbShowProviderInfo.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cbShowProviderInfo.Location = New System.Drawing.Point(18, 236)
        Me.cbShowProviderInfo.Name = "cbShowProviderInfo"
        Me.cbShowProviderInfo.Size = New System.Drawing.Size(209, 24)
        Me.cbShowProviderInfo.TabIndex = 7
        Me.cbShowProviderInfo.Text = "Show Provider Information:"
        Me.cbShowProviderInfo.UseVisualStyleBackColor = False
        Me.cbShowProviderInfo.Value = Nothing
        '
        'cbShowNpi
        '
        Me.cbShowNpi.BackColor = System.Drawing.Color.Transparent
        Me.cbShowNpi.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.cbShowNpi.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cbShowNpi.Location = New System.Drawing.Point(1, 1)
        Me.cbShowNpi.Name = "cbShowNpi"
        Me.cbShowNpi.Size = New System.Drawing.Size(209, 24)
        Me.cbShowNpi.TabIndex = 8
        Me.cbShowNpi.Text = "Show Npi"
        Me.cbShowNpi.UseVisualStyleBackColor = False
        Me.cbShowNpi.Value = Nothing
        '
        'cbShowTaxRate
        '
        Me.cbShowTaxRate.BackColor = System.Drawing.Color.Transparent
        Me.cbShowTaxRate.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.cbShowTaxRate.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cbShowTaxRate.Location = New System.Drawing.Point(18, 82)
        Me.cbShowTaxRate.Name = "cbShowTaxRate"
        Me.cbShowTaxRate.Size = New System.Drawing.Size(187, 24)
        Me.cbShowTaxRate.TabIndex = 9
        Me.cbShowTaxRate.Text = "Show Tax Rate"
        Me.cbShowTaxRate.UseVisualStyleBackColor = False
        Me.cbShowTaxRate.Value = Nothing
        '
        'cbShowSalesTax
        '
        Me.cbShowSalesTax.BackColor = System.Drawing.Color.Transparent
        Me.cbShowSalesTax.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.cbShowSalesTax.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cbShowSalesTax.Location = New System.Drawing.Point(18, 61)
        Me.cbShowSalesTax.Name = "cbShowSalesTax"
        Me.cbShowSalesTax.Size = New System.Drawing.Size(187, 24)
        Me.cbShowSalesTax.TabIndex = 10
        Me.cbShowSalesTax.Text = "Show Sales Tax"
        Me.cbShowSalesTax.UseVisualStyleBackColor = False
        Me.cbShowSalesTax.Value = Nothing
        '
        'cbShowAmount
        '
        Me.cbShowAmount.BackColor = System.Drawing.Color.Transparent
        Me.cbShowAmount.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.cbShowAmount.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cbShowAmount.Location = New System.Drawing.Point(18, 20)
        Me.cbShowAmount.Name = "cbShowAmount"
        Me.cbShowAmount.Size = New System.Drawing.Size(218, 24)
        Me.cbShowAmount.TabIndex = 11
        Me.cbShowAmount.Text = "Show Amount"
        Me.cbShowAmount.UseVisualStyleBackColor = False
        Me.cbShowAmount.Value = "False"
        '
        'cbShowNextVisitDt
        '
        Me.cbShowNextVisitDt.BackColor = System.Drawing.Color.Transparent
        Me.cbShowNextVisitDt.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.cbShowNextVisitDt.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cbShowNextVisitDt.Location = New System.Drawing.Point(18, 215)
        Me.cbShowNextVisitDt.Name = "cbShowNextVisitDt"
        Me.cbShowNextVisitDt.Size = New System.Drawing.Size(217, 24)
        Me.cbShowNextVisitDt.TabIndex = 12
        Me.cbShowNextVisitDt.Text = "Show next visit date"
        Me.cbShowNextVisitDt.UseVisualStyleBackColor = False
        Me.cbShowNextVisitDt.Value = Nothing
        '
        'cbShowLicenseNum
        '
        Me.cbShowLicenseNum.BackColor = System.Drawing.Color.Transparent
        Me.cbShowLicenseNum.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.cbShowLicenseNum.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cbShowLicenseNum.Location = New System.Drawing.Point(1, 22)
        Me.cbShowLicenseNum.Name = "cbShowLicenseNum"
        Me.cbShowLicenseNum.Size = New System.Drawing.Size(217, 24)
        Me.cbShowLicenseNum.TabIndex = 13
        Me.cbShowLicenseNum.Text = "Show License Number"
        Me.cbShowLicenseNum.UseVisualStyleBackColor = False
        Me.cbShowLicenseNum.Value = Nothing
        '
        'cbShowDxCodes
        '
        Me.cbShowDxCodes.BackColor = System.Drawing.Color.Transparent
        Me.cbShowDxCodes.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.cbShowDxCodes.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cbShowDxCodes.Location = New System.Drawing.Point(18, 128)
        Me.cbShowDxCodes.Name = "cbShowDxCodes"
        Me.cbShowDxCodes.Size = New System.Drawing.Size(187, 24)
        Me.cbShowDxCodes.TabIndex = 14
        Me.cbShowDxCodes.Text = "Show Diagnosis Codes:"
        Me.cbShowDxCodes.UseVisualStyleBackColor = False
        Me.cbShowDxCodes.Value = Nothing
        '
        'cbShowCustomMsg
        '
        Me.cbShowCustomMsg.BackColor = System.Drawing.Color.Transparent
        Me.cbShowCustomMsg.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.cbShowCustomMsg.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cbShowCustomMsg.Location = New System.Drawing.Point(18, 194)
        Me.cbShowCustomMsg.Name = "cbShowCustomMsg"
        Me.cbShowCustomMsg.Size = New System.Drawing.Size(187, 24)
        Me.cbShowCustomMsg.TabIndex = 15
        Me.cbShowCustomMsg.Text = "Show Custom Message"
        Me.cbShowCustomMsg.UseVisualStyleBackColor = False
        Me.cbShowCustomMsg.Value = Nothing
        '
        'cbShowPatientSignature
        '
        Me.cbShowPatientSignature.BackColor = System.Drawing.Color.Transparent
        Me.cbShowPatientSignature.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.cbShowPatientSignature.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cbShowPatientSignature.Location = New System.Drawing.Point(18, 198)
        Me.cbShowPatientSignature.Name = "cbShowPatientSignature"
        Me.cbShowPatientSignature.Size = New System.Drawing.Size(187, 24)
        Me.cbShowPatientSignature.TabIndex = 16
        Me.cbShowPatientSignature.Text = "Show Pateint Signature"
        Me.cbShowPatientSignature.UseVisualStyleBackColor = False
        Me.cbShowPatientSignature.Value = Nothing
        '
        'cbShowConsent
        '
        Me.cbShowConsent.BackColor = System.Drawing.Color.Transparent
        Me.cbShowConsent.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.cbShowConsent.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cbShowConsent.Location = New System.Drawing.Point(18, 79)
        Me.cbShowConsent.Name = "cbShowConsent"
        Me.cbShowConsent.Size = New System.Drawing.Size(339, 24)
        Me.cbShowConsent.TabIndex = 17
        Me.cbShowConsent.Text = "Show consent paragraph in report footer."
        Me.cbShowConsent.UseVisualStyleBackColor = False
        Me.cbShowConsent.Value = Nothing
        '
        'cbShowCptCodes
        '
        Me.cbShowCptCodes.BackColor = System.Drawing.Color.Transparent
        Me.cbShowCptCodes.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.cbShowCptCodes.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cbShowCptCodes.Location = New System.Drawing.Point(18, 106)
        Me.cbShowCptCodes.Name = "cbShowCptCodes"
        Me.cbShowCptCodes.Size = New System.Drawing.Size(187, 24)
        Me.cbShowCptCodes.TabIndex = 18
        Me.cbShowCptCodes.Text = "Show CPT Codes"
        Me.cbShowCptCodes.UseVisualStyleBackColor = False
        Me.cbShowCptCodes.Value = Nothing
        '
        'pnlProviderInfo
        '
        Me.pnlProviderInfo.BackColor = System.Drawing.Color.Transparent
        Me.pnlProviderInfo.Controls.Add(Me.cbShowNpi)
        Me.pnlProviderInfo.Controls.Add(Me.cbShowLicenseNum)
        Me.pnlProviderInfo.Location = New System.Drawing.Point(35, 255)
        Me.pnlProviderInfo.Name = "pnlProviderInfo"
        Me.pnlProviderInfo.Size = New System.Drawing.Size(222, 49)
        Me.pnlProviderInfo.TabIndex = 19
        '
        'pnlDxCodes
        '
        Me.pnlDxCodes.BackColor = System.Drawing.Color.Transparent
        Me.pnlDxCodes.Controls.Add(Me.rbDxCodesInCol)
        Me.pnlDxCodes.Controls.Add(Me.rbDxCodesInDesc)
        Me.pnlDxCodes.Location = New System.Drawing.Point(36, 144)
        Me.pnlDxCodes.Name = "pnlDxCodes"
        Me.pnlDxCodes.Size = New System.Drawing.Size(192, 50)
        Me.pnlDxCodes.TabIndex = 20
        '
        'txtConsent
        '
        Me.txtConsent.Location = New System.Drawing.Point(35, 100)
        Me.txtConsent.MaxLength = 3000
        Me.txtConsent.Multiline = True
        Me.txtConsent.Name = "txtConsent"
        Me.txtConsent.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.txtConsent.Size = New System.Drawing.Size(492, 92)
        Me.txtConsent.TabIndex = 21
        Me.txtConsent.Z_Val_FieldReference = Nothing
        Me.txtConsent.Z_Val_MaskEdit = ""
        Me.txtConsent.Z_Val_RegExPattern = Melralin.Solutions.swWindowControls.swTextBox.RegularExpressionModes.None
        Me.txtConsent.Z_Val_Required = False
        Me.txtConsent.Z_Val_ShowErrorIcon = False
        Me.txtConsent.Z_Val_ValidationMode = Melralin.Solutions.swWindowControls.swTextBox.ValidationModes.None
        Me.txtConsent.Z_Val_ValidText = Nothing
        Me.txtConsent.ZColumnName = ""
        Me.txtConsent.ZControlId = 0
        Me.txtConsent.ZDataType = Nothing
        Me.txtConsent.ZIsKey = False
        Me.txtConsent.ZNotesMiscKey = False
        Me.txtConsent.ZScreenPartId = 0
        Me.txtConsent.ZTableName = Nothing
        '
        'cbShowUnitPrice
        '
        Me.cbShowUnitPrice.BackColor = System.Drawing.Color.Transparent
        Me.cbShowUnitPrice.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.cbShowUnitPrice.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cbShowUnitPrice.Location = New System.Drawing.Point(2, 1)
        Me.cbShowUnitPrice.Name = "cbShowUnitPrice"
        Me.cbShowUnitPrice.Size = New System.Drawing.Size(218, 23)
        Me.cbShowUnitPrice.TabIndex = 22
        Me.cbShowUnitPrice.Text = "Show Unit Price"
        Me.cbShowUnitPrice.UseVisualStyleBackColor = False
        Me.cbShowUnitPrice.Value = "False"
        '
        'pnlPrices
        '
        Me.pnlPrices.BackColor = System.Drawing.Color.Transparent
        Me.pnlPrices.Controls.Add(Me.cbShowUnitPrice)
        Me.pnlPrices.Location = New System.Drawing.Point(35, 39)
        Me.pnlPrices.Name = "pnlPrices"
        Me.pnlPrices.Size = New System.Drawing.Size(271, 24)
        Me.pnlPrices.TabIndex = 23
        '
        'rbInches
        '
        Me.rbInches.AutoSize = True
        Me.rbInches.BackColor = System.Drawing.Color.Transparent
        Me.rbInches.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.rbInches.Location = New System.Drawing.Point(168, 15)
        Me.rbInches.Name = "rbInches"
        Me.rbInches.Size = New System.Drawing.Size(67, 21)
        Me.rbInches.TabIndex = 26
        Me.rbInches.TabStop = True
        Me.rbInches.Text = "Inches"
        Me.rbInches.UseVisualStyleBackColor = False
        '
        'rbCentimeters
        '
        Me.rbCentimeters.AutoSize = True
        Me.rbCentimeters.BackColor = System.Drawing.Color.Transparent
        Me.rbCentimeters.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.rbCentimeters.Location = New System.Drawing.Point(168, 37)
        Me.rbCentimeters.Name = "rbCentimeters"
        Me.rbCentimeters.Size = New System.Drawing.Size(101, 21)
        Me.rbCentimeters.TabIndex = 27
        Me.rbCentimeters.TabStop = True
        Me.rbCentimeters.Text = "Centimeters"
        Me.rbCentimeters.UseVisualStyleBackColor = False
        '
        'rbMillimeters
        '
        Me.rbMillimeters.AutoSize = True
        Me.rbMillimeters.BackColor = System.Drawing.Color.Transparent
        Me.rbMillimeters.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.rbMillimeters.Location = New System.Drawing.Point(168, 59)
        Me.rbMillimeters.Name = "rbMillimeters"
        Me.rbMillimeters.Size = New System.Drawing.Size(92, 21)
        Me.rbMillimeters.TabIndex = 28
        Me.rbMillimeters.TabStop = True
        Me.rbMillimeters.Text = "Millimeters"
        Me.rbMillimeters.UseVisualStyleBackColor = False
        '
        'txtFooterHeight
        '
        Me.txtFooterHeight.Location = New System.Drawing.Point(119, 18)
        Me.txtFooterHeight.MaxLength = 4
        Me.txtFooterHeight.Name = "txtFooterHeight"
        Me.txtFooterHeight.Size = New System.Drawing.Size(43, 24)
        Me.txtFooterHeight.TabIndex = 76
        Me.txtFooterHeight.Text = "0"
        Me.txtFooterHeight.Z_Val_FieldReference = Nothing
        Me.txtFooterHeight.Z_Val_MaskEdit = ""
        Me.txtFooterHeight.Z_Val_RegExPattern = Melralin.Solutions.swWindowControls.swTextBox.RegularExpressionModes.None
        Me.txtFooterHeight.Z_Val_Required = False
        Me.txtFooterHeight.Z_Val_ShowErrorIcon = False
        Me.txtFooterHeight.Z_Val_ValidationMode = Melralin.Solutions.swWindowControls.swTextBox.ValidationModes.Decimal
        Me.txtFooterHeight.Z_Val_ValidText = Nothing
        Me.txtFooterHeight.ZColumnName = ""
        Me.txtFooterHeight.ZControlId = 0
        Me.txtFooterHeight.ZDataType = Nothing
        Me.txtFooterHeight.ZIsKey = False
        Me.txtFooterHeight.ZNotesMiscKey = False
        Me.txtFooterHeight.ZScreenPartId = 0
        Me.txtFooterHeight.ZTableName = Nothing
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.BackColor = System.Drawing.Color.Transparent
        Me.Label1.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.Location = New System.Drawing.Point(15, 20)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(98, 17)
        Me.Label1.TabIndex = 77
        Me.Label1.Text = "Footer Height:"
        '
        'GroupBox1
        '
        Me.GroupBox1.BackColor = System.Drawing.Color.Transparent
        Me.GroupBox1.Controls.Add(Me.txtConsent)
        Me.GroupBox1.Controls.Add(Me.Label1)
        Me.GroupBox1.Controls.Add(Me.cbShowPatientSignature)
        Me.GroupBox1.Controls.Add(Me.txtFooterHeight)
        Me.GroupBox1.Controls.Add(Me.cbShowConsent)
        Me.GroupBox1.Controls.Add(Me.rbMillimeters)
        Me.GroupBox1.Controls.Add(Me.rbCentimeters)
        Me.GroupBox1.Controls.Add(Me.rbInches)
        Me.GroupBox1.Location = New System.Drawing.Point(86, 416)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(656, 223)
        Me.GroupBox1.TabIndex = 78
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "Report Footer"
        '
        'GroupBox2
        '
        Me.GroupBox2.BackColor = System.Drawing.Color.Transparent
        Me.GroupBox2.Controls.Add(Me.cbShowAmount)
        Me.GroupBox2.Controls.Add(Me.cbShowProviderInfo)
        Me.GroupBox2.Controls.Add(Me.cbShowNextVisitDt)
        Me.GroupBox2.Controls.Add(Me.pnlPrices)
        Me.GroupBox2.Controls.Add(Me.cbShowDxCodes)
        Me.GroupBox2.Controls.Add(Me.cbShowCustomMsg)
        Me.GroupBox2.Controls.Add(Me.cbShowTaxRate)
        Me.GroupBox2.Controls.Add(Me.cbShowCptCodes)
        Me.GroupBox2.Controls.Add(Me.cbShowSalesTax)
        Me.GroupBox2.Controls.Add(Me.pnlProviderInfo)
        Me.GroupBox2.Controls.Add(Me.pnlDxCodes)
        Me.GroupBox2.Location = New System.Drawing.Point(86, 109)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.Size = New System.Drawing.Size(656, 304)
        Me.GroupBox2.TabIndex = 79
        Me.GroupBox2.TabStop = False
        Me.GroupBox2.Text = "Report Body"
        '
        'GroupBox3
        '
        Me.GroupBox3.BackColor = System.Drawing.Color.Transparent
        Me.GroupBox3.Controls.Add(Me.cbShowLogo)
        Me.GroupBox3.Location = New System.Drawing.Point(87, 8)
        Me.GroupBox3.Name = "GroupBox3"
        Me.GroupBox3.Size = New System.Drawing.Size(655, 100)
        Me.GroupBox3.TabIndex = 80
        Me.GroupBox3.TabStop = False
        Me.GroupBox3.Text = "Report Header"
        '
        'cbShowLogo
        '
        Me.cbShowLogo.BackColor = System.Drawing.Color.Transparent
        Me.cbShowLogo.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.cbShowLogo.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cbShowLogo.Location = New System.Drawing.Point(17, 23)
        Me.cbShowLogo.Name = "cbShowLogo"
        Me.cbShowLogo.Size = New System.Drawing.Size(187, 24)
        Me.cbShowLogo.TabIndex = 10
        Me.cbShowLogo.Text = "Show Office Logo"
        Me.cbShowLogo.UseVisualStyleBackColor = False
        Me.cbShowLogo.Value = Nothing
        '
        'ReportSettings
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(9.0!, 18.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(752, 643)
        Me.Controls.Add(Me.GroupBox3)
        Me.Controls.Add(Me.GroupBox2)
        Me.Controls.Add(Me.GroupBox1)
        Me.Name = "ReportSettings"
        Me.Text = "Report Settings"
        Me.Controls.SetChildIndex(Me.pnlStandard, 0)
        Me.Controls.SetChildIndex(Me.GroupBox1, 0)
        Me.Controls.SetChildIndex(Me.GroupBox2, 0)
        Me.Controls.SetChildIndex(Me.GroupBox3, 0)
        Me.pnlStandard.ResumeLayout(False)
        CType(Me.myDataset, System.ComponentModel.ISupportInitialize).EndInit()
        Me.pnlProviderInfo.ResumeLayout(False)
        Me.pnlDxCodes.ResumeLayout(False)
        Me.pnlDxCodes.PerformLayout()
        Me.pnlPrices.ResumeLayout(False)
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        Me.GroupBox2.ResumeLayout(False)
        Me.GroupBox3.ResumeLayout(False)
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents rbDxCodesInDesc As System.Windows.Forms.RadioButton
    Friend WithEvents rbDxCodesInCol As System.Windows.Forms.RadioButton
    Friend WithEvents cbShowProviderInfo As C1.Win.C1Input.C1CheckBox
    Friend WithEvents cbShowNpi As C1.Win.C1Input.C1CheckBox
    Friend WithEvents cbShowTaxRate As C1.Win.C1Input.C1CheckBox
    Friend WithEvents cbShowSalesTax As C1.Win.C1Input.C1CheckBox
    Friend WithEvents cbShowAmount As C1.Win.C1Input.C1CheckBox
    Friend WithEvents cbShowNextVisitDt As C1.Win.C1Input.C1CheckBox
    Friend WithEvents cbShowLicenseNum As C1.Win.C1Input.C1CheckBox
    Friend WithEvents cbShowDxCodes As C1.Win.C1Input.C1CheckBox
    Friend WithEvents cbShowCustomMsg As C1.Win.C1Input.C1CheckBox
    Friend WithEvents cbShowPatientSignature As C1.Win.C1Input.C1CheckBox
    Friend WithEvents cbShowConsent As C1.Win.C1Input.C1CheckBox
    Friend WithEvents cbShowCptCodes As C1.Win.C1Input.C1CheckBox
    Friend WithEvents pnlProviderInfo As System.Windows.Forms.Panel
    Friend WithEvents pnlDxCodes As System.Windows.Forms.Panel
    Friend WithEvents txtConsent As Melralin.Solutions.swWindowControls.swTextBox
    Friend WithEvents cbShowUnitPrice As C1.Win.C1Input.C1CheckBox
    Friend WithEvents pnlPrices As System.Windows.Forms.Panel
    Friend WithEvents rbInches As System.Windows.Forms.RadioButton
    Friend WithEvents rbCentimeters As System.Windows.Forms.RadioButton
    Friend WithEvents rbMillimeters As System.Windows.Forms.RadioButton
    Friend WithEvents txtFooterHeight As Melralin.Solutions.swWindowControls.swTextBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents GroupBox2 As System.Windows.Forms.GroupBox
    Friend WithEvents GroupBox3 As System.Windows.Forms.GroupBox
    Friend WithEvents cbShowLogo As C1.Win.C1Input.C1CheckBox
End Class
