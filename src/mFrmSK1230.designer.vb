Partial Class mFrmSK1230
    Inherits System.Windows.Forms.Form

    'メモ: 以下のプロシージャは Windows フォーム デザイナーで必要です。
    'Windows フォーム デザイナーを使用して変更できます。  
    'コード エディターを使って変更しないでください。
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim DataGridViewCellStyle1 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle2 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle3 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle4 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle5 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle6 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle7 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle8 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle9 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle10 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Me.lblKISETU = New System.Windows.Forms.Label
        Me.CntFP = New cntFkeyPanel.cntFkeyPanel
        Me.lblMemo1 = New System.Windows.Forms.Label
        Me.CntHP = New cntHaedPanel.cntHeadPanel
        Me.lbl処理区分 = New System.Windows.Forms.Label
        Me.txtKISETU_NM = New NnsTextBox.NnsTextBox
        Me.txtKISETU = New NnsTextBox.NnsTextBox
        Me.Panel1 = New System.Windows.Forms.Panel
        Me.txtHINBAN = New NnsTextBox.NnsTextBox
        Me.lblHinban = New System.Windows.Forms.Label
        Me.txtMAKER_NM = New NnsTextBox.NnsTextBox
        Me.lblMaker = New System.Windows.Forms.Label
        Me.txtMAKER = New NnsTextBox.NnsTextBox
        Me.txtITEM_NM = New NnsTextBox.NnsTextBox
        Me.lblITEM = New System.Windows.Forms.Label
        Me.txtITEM = New NnsTextBox.NnsTextBox
        Me.txtHINKUBN_NM = New NnsTextBox.NnsTextBox
        Me.lblHINKUBN = New System.Windows.Forms.Label
        Me.txtHINKUBN = New NnsTextBox.NnsTextBox
        Me.txtKIKAKCD1_NM = New NnsTextBox.NnsTextBox
        Me.lblKIKAKCD1 = New System.Windows.Forms.Label
        Me.txtKIKAKCD1 = New NnsTextBox.NnsTextBox
        Me.txtKIKAKCD2_NM = New NnsTextBox.NnsTextBox
        Me.lblKIKAKCD2 = New System.Windows.Forms.Label
        Me.txtKIKAKCD2 = New NnsTextBox.NnsTextBox
        Me.txtKIKAKCD3_NM = New NnsTextBox.NnsTextBox
        Me.lblKIKAKCD3 = New System.Windows.Forms.Label
        Me.txtKIKAKCD3 = New NnsTextBox.NnsTextBox
        Me.txtKIKAKCD4_NM = New NnsTextBox.NnsTextBox
        Me.lblKIKAKCD4 = New System.Windows.Forms.Label
        Me.txtKIKAKCD4 = New NnsTextBox.NnsTextBox
        Me.txtKIKAKCD5_NM = New NnsTextBox.NnsTextBox
        Me.lblKIKAKCD5 = New System.Windows.Forms.Label
        Me.txtKIKAKCD5 = New NnsTextBox.NnsTextBox
        Me.txtKIKAKCD6_NM = New NnsTextBox.NnsTextBox
        Me.lblKIKAKCD6 = New System.Windows.Forms.Label
        Me.txtKIKAKCD6 = New NnsTextBox.NnsTextBox
        Me.txtNM = New NnsTextBox.NnsTextBox
        Me.lblNm = New System.Windows.Forms.Label
        Me.txtLABELNO_NM = New NnsTextBox.NnsTextBox
        Me.lblLABELNO = New System.Windows.Forms.Label
        Me.txtLABELNO = New NnsTextBox.NnsTextBox
        Me.dgvSyohn = New System.Windows.Forms.DataGridView
        Me.商品コード = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.サイズ = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.カラー = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.委託 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.下代 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.原価 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.ﾌﾟﾚｽ検品 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.上代 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.最初投入日 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.lblUkin = New System.Windows.Forms.Label
        Me.txtUkin = New NnsTextBox.NnsTextBox
        Me.lblGenka = New System.Windows.Forms.Label
        Me.txtGenka = New NnsTextBox.NnsTextBox
        Me.lblPres = New System.Windows.Forms.Label
        Me.txtPres = New NnsTextBox.NnsTextBox
        Me.txtItak_NM = New NnsTextBox.NnsTextBox
        Me.lblItak = New System.Windows.Forms.Label
        Me.txtItak = New NnsTextBox.NnsTextBox
        Me.Panel1.SuspendLayout()
        CType(Me.dgvSyohn, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'lblKISETU
        '
        Me.lblKISETU.BackColor = System.Drawing.Color.Gainsboro
        Me.lblKISETU.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblKISETU.Font = New System.Drawing.Font("ＭＳ ゴシック", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblKISETU.Location = New System.Drawing.Point(36, 200)
        Me.lblKISETU.Name = "lblKISETU"
        Me.lblKISETU.Size = New System.Drawing.Size(180, 22)
        Me.lblKISETU.TabIndex = 0
        Me.lblKISETU.Text = "季節"
        Me.lblKISETU.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.lblKISETU.Visible = False
        '
        'CntFP
        '
        Me.CntFP.Location = New System.Drawing.Point(0, 616)
        Me.CntFP.Name = "CntFP"
        Me.CntFP.Size = New System.Drawing.Size(1012, 100)
        Me.CntFP.TabIndex = 0
        Me.CntFP.TabStop = False
        '
        'lblMemo1
        '
        Me.lblMemo1.BackColor = System.Drawing.Color.Transparent
        Me.lblMemo1.Font = New System.Drawing.Font("MS UI Gothic", 15.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblMemo1.ForeColor = System.Drawing.Color.Blue
        Me.lblMemo1.Location = New System.Drawing.Point(8, 592)
        Me.lblMemo1.Name = "lblMemo1"
        Me.lblMemo1.Size = New System.Drawing.Size(996, 24)
        Me.lblMemo1.TabIndex = 0
        Me.lblMemo1.Text = "メインコードを入力してください　１－９９９"
        Me.lblMemo1.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'CntHP
        '
        Me.CntHP.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.CntHP.Location = New System.Drawing.Point(0, 1)
        Me.CntHP.Name = "CntHP"
        Me.CntHP.Size = New System.Drawing.Size(1012, 96)
        Me.CntHP.TabIndex = 0
        Me.CntHP.TabStop = False
        '
        'lbl処理区分
        '
        Me.lbl処理区分.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.lbl処理区分.Font = New System.Drawing.Font("ＭＳ ゴシック", 24.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lbl処理区分.Location = New System.Drawing.Point(4, 60)
        Me.lbl処理区分.Name = "lbl処理区分"
        Me.lbl処理区分.Size = New System.Drawing.Size(256, 32)
        Me.lbl処理区分.TabIndex = 0
        '
        'txtKISETU_NM
        '
        Me.txtKISETU_NM.AllowDrop = True
        Me.txtKISETU_NM.Font = New System.Drawing.Font("ＭＳ ゴシック", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.txtKISETU_NM.ImeMode = System.Windows.Forms.ImeMode.Hiragana
        Me.txtKISETU_NM.Location = New System.Drawing.Point(272, 200)
        Me.txtKISETU_NM.MaxLength = 20
        Me.txtKISETU_NM.Name = "txtKISETU_NM"
        Me.txtKISETU_NM.NnsCharMode = NnsTextBox.NnsTextBox.CHAR_MODE.全て
        Me.txtKISETU_NM.NnsDecimal = 0
        Me.txtKISETU_NM.NnsDefault = ""
        Me.txtKISETU_NM.NnsErrValue = False
        Me.txtKISETU_NM.NnsExitCheck = True
        Me.txtKISETU_NM.NnsFormat = ""
        Me.txtKISETU_NM.NnsMaxByte = 20
        Me.txtKISETU_NM.NnsMaxValue = New Decimal(New Integer() {9999, 0, 0, 0})
        Me.txtKISETU_NM.NnsMinValue = New Decimal(New Integer() {0, 0, 0, 0})
        Me.txtKISETU_NM.NnsMode = NnsTextBox.NnsTextBox.USE_MODE.使用不可
        Me.txtKISETU_NM.NnsMsg = ""
        Me.txtKISETU_NM.NnsNextFocus = True
        Me.txtKISETU_NM.NnsOnlyChar = ""
        Me.txtKISETU_NM.NnsSelAll = True
        Me.txtKISETU_NM.Nnsﾏｲﾅｽ = False
        Me.txtKISETU_NM.ReadOnly = True
        Me.txtKISETU_NM.Size = New System.Drawing.Size(244, 22)
        Me.txtKISETU_NM.TabIndex = 0
        Me.txtKISETU_NM.TabStop = False
        Me.txtKISETU_NM.Tag = "3"
        Me.txtKISETU_NM.Visible = False
        '
        'txtKISETU
        '
        Me.txtKISETU.Anchor = System.Windows.Forms.AnchorStyles.Right
        Me.txtKISETU.Font = New System.Drawing.Font("ＭＳ ゴシック", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.txtKISETU.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.txtKISETU.Location = New System.Drawing.Point(222, 200)
        Me.txtKISETU.MaxLength = 4
        Me.txtKISETU.Name = "txtKISETU"
        Me.txtKISETU.NnsCharMode = NnsTextBox.NnsTextBox.CHAR_MODE.全て
        Me.txtKISETU.NnsDecimal = 0
        Me.txtKISETU.NnsDefault = ""
        Me.txtKISETU.NnsErrValue = False
        Me.txtKISETU.NnsExitCheck = True
        Me.txtKISETU.NnsFormat = ""
        Me.txtKISETU.NnsMaxByte = 4
        Me.txtKISETU.NnsMaxValue = New Decimal(New Integer() {9999, 0, 0, 0})
        Me.txtKISETU.NnsMinValue = New Decimal(New Integer() {1, 0, 0, 0})
        Me.txtKISETU.NnsMode = NnsTextBox.NnsTextBox.USE_MODE.数字限定
        Me.txtKISETU.NnsMsg = "入力は 1-9999です。"
        Me.txtKISETU.NnsNextFocus = True
        Me.txtKISETU.NnsOnlyChar = ""
        Me.txtKISETU.NnsSelAll = True
        Me.txtKISETU.Nnsﾏｲﾅｽ = False
        Me.txtKISETU.Size = New System.Drawing.Size(44, 22)
        Me.txtKISETU.TabIndex = 4
        Me.txtKISETU.Tag = "5"
        Me.txtKISETU.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.txtKISETU.Visible = False
        '
        'Panel1
        '
        Me.Panel1.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.Panel1.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Panel1.Controls.Add(Me.txtHINBAN)
        Me.Panel1.Controls.Add(Me.lblHinban)
        Me.Panel1.Controls.Add(Me.txtMAKER_NM)
        Me.Panel1.Controls.Add(Me.lblMaker)
        Me.Panel1.Controls.Add(Me.txtMAKER)
        Me.Panel1.Location = New System.Drawing.Point(26, 103)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(666, 69)
        Me.Panel1.TabIndex = 15
        '
        'txtHINBAN
        '
        Me.txtHINBAN.AllowDrop = True
        Me.txtHINBAN.Font = New System.Drawing.Font("ＭＳ ゴシック", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.txtHINBAN.ImeMode = System.Windows.Forms.ImeMode.Off
        Me.txtHINBAN.Location = New System.Drawing.Point(196, 40)
        Me.txtHINBAN.MaxLength = 15
        Me.txtHINBAN.Name = "txtHINBAN"
        Me.txtHINBAN.NnsCharMode = NnsTextBox.NnsTextBox.CHAR_MODE.全て
        Me.txtHINBAN.NnsDecimal = 0
        Me.txtHINBAN.NnsDefault = ""
        Me.txtHINBAN.NnsErrValue = False
        Me.txtHINBAN.NnsExitCheck = True
        Me.txtHINBAN.NnsFormat = ""
        Me.txtHINBAN.NnsMaxByte = 15
        Me.txtHINBAN.NnsMaxValue = New Decimal(New Integer() {-727379969, 232, 0, 0})
        Me.txtHINBAN.NnsMinValue = New Decimal(New Integer() {0, 0, 0, 0})
        Me.txtHINBAN.NnsMode = NnsTextBox.NnsTextBox.USE_MODE.使用不可
        Me.txtHINBAN.NnsMsg = ""
        Me.txtHINBAN.NnsNextFocus = True
        Me.txtHINBAN.NnsOnlyChar = ""
        Me.txtHINBAN.NnsSelAll = True
        Me.txtHINBAN.Nnsﾏｲﾅｽ = False
        Me.txtHINBAN.Size = New System.Drawing.Size(132, 22)
        Me.txtHINBAN.TabIndex = 2
        Me.txtHINBAN.Tag = "3"
        '
        'lblHinban
        '
        Me.lblHinban.BackColor = System.Drawing.Color.Gainsboro
        Me.lblHinban.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblHinban.Font = New System.Drawing.Font("ＭＳ ゴシック", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblHinban.Location = New System.Drawing.Point(9, 40)
        Me.lblHinban.Name = "lblHinban"
        Me.lblHinban.Size = New System.Drawing.Size(180, 22)
        Me.lblHinban.TabIndex = 6
        Me.lblHinban.Text = "品番:"
        Me.lblHinban.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txtMAKER_NM
        '
        Me.txtMAKER_NM.AllowDrop = True
        Me.txtMAKER_NM.BackColor = System.Drawing.SystemColors.ActiveCaptionText
        Me.txtMAKER_NM.Font = New System.Drawing.Font("ＭＳ ゴシック", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.txtMAKER_NM.ImeMode = System.Windows.Forms.ImeMode.Hiragana
        Me.txtMAKER_NM.Location = New System.Drawing.Point(280, 10)
        Me.txtMAKER_NM.MaxLength = 20
        Me.txtMAKER_NM.Name = "txtMAKER_NM"
        Me.txtMAKER_NM.NnsCharMode = NnsTextBox.NnsTextBox.CHAR_MODE.全て
        Me.txtMAKER_NM.NnsDecimal = 0
        Me.txtMAKER_NM.NnsDefault = ""
        Me.txtMAKER_NM.NnsErrValue = False
        Me.txtMAKER_NM.NnsExitCheck = True
        Me.txtMAKER_NM.NnsFormat = ""
        Me.txtMAKER_NM.NnsMaxByte = 20
        Me.txtMAKER_NM.NnsMaxValue = New Decimal(New Integer() {9999, 0, 0, 0})
        Me.txtMAKER_NM.NnsMinValue = New Decimal(New Integer() {0, 0, 0, 0})
        Me.txtMAKER_NM.NnsMode = NnsTextBox.NnsTextBox.USE_MODE.名称用
        Me.txtMAKER_NM.NnsMsg = ""
        Me.txtMAKER_NM.NnsNextFocus = True
        Me.txtMAKER_NM.NnsOnlyChar = ""
        Me.txtMAKER_NM.NnsSelAll = True
        Me.txtMAKER_NM.Nnsﾏｲﾅｽ = False
        Me.txtMAKER_NM.Size = New System.Drawing.Size(324, 22)
        Me.txtMAKER_NM.TabIndex = 5
        Me.txtMAKER_NM.Tag = "3"
        '
        'lblMaker
        '
        Me.lblMaker.BackColor = System.Drawing.Color.Gainsboro
        Me.lblMaker.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblMaker.Font = New System.Drawing.Font("ＭＳ ゴシック", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblMaker.Location = New System.Drawing.Point(10, 10)
        Me.lblMaker.Name = "lblMaker"
        Me.lblMaker.Size = New System.Drawing.Size(180, 22)
        Me.lblMaker.TabIndex = 3
        Me.lblMaker.Text = "ブランド:"
        Me.lblMaker.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txtMAKER
        '
        Me.txtMAKER.Anchor = System.Windows.Forms.AnchorStyles.Right
        Me.txtMAKER.Font = New System.Drawing.Font("ＭＳ ゴシック", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.txtMAKER.ImeMode = System.Windows.Forms.ImeMode.Disable
        Me.txtMAKER.Location = New System.Drawing.Point(-113, 8)
        Me.txtMAKER.MaxLength = 9
        Me.txtMAKER.Name = "txtMAKER"
        Me.txtMAKER.NnsCharMode = NnsTextBox.NnsTextBox.CHAR_MODE.全て
        Me.txtMAKER.NnsDecimal = 0
        Me.txtMAKER.NnsDefault = ""
        Me.txtMAKER.NnsErrValue = False
        Me.txtMAKER.NnsExitCheck = True
        Me.txtMAKER.NnsFormat = ""
        Me.txtMAKER.NnsMaxByte = 9
        Me.txtMAKER.NnsMaxValue = New Decimal(New Integer() {999999999, 0, 0, 0})
        Me.txtMAKER.NnsMinValue = New Decimal(New Integer() {1, 0, 0, 0})
        Me.txtMAKER.NnsMode = NnsTextBox.NnsTextBox.USE_MODE.数字限定
        Me.txtMAKER.NnsMsg = "入力は 9桁までです。"
        Me.txtMAKER.NnsNextFocus = True
        Me.txtMAKER.NnsOnlyChar = ""
        Me.txtMAKER.NnsSelAll = True
        Me.txtMAKER.Nnsﾏｲﾅｽ = False
        Me.txtMAKER.Size = New System.Drawing.Size(80, 22)
        Me.txtMAKER.TabIndex = 1
        Me.txtMAKER.Tag = "2"
        Me.txtMAKER.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txtITEM_NM
        '
        Me.txtITEM_NM.AllowDrop = True
        Me.txtITEM_NM.Font = New System.Drawing.Font("ＭＳ ゴシック", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.txtITEM_NM.ImeMode = System.Windows.Forms.ImeMode.Hiragana
        Me.txtITEM_NM.Location = New System.Drawing.Point(272, 223)
        Me.txtITEM_NM.MaxLength = 20
        Me.txtITEM_NM.Name = "txtITEM_NM"
        Me.txtITEM_NM.NnsCharMode = NnsTextBox.NnsTextBox.CHAR_MODE.全て
        Me.txtITEM_NM.NnsDecimal = 0
        Me.txtITEM_NM.NnsDefault = ""
        Me.txtITEM_NM.NnsErrValue = False
        Me.txtITEM_NM.NnsExitCheck = True
        Me.txtITEM_NM.NnsFormat = ""
        Me.txtITEM_NM.NnsMaxByte = 20
        Me.txtITEM_NM.NnsMaxValue = New Decimal(New Integer() {9999, 0, 0, 0})
        Me.txtITEM_NM.NnsMinValue = New Decimal(New Integer() {0, 0, 0, 0})
        Me.txtITEM_NM.NnsMode = NnsTextBox.NnsTextBox.USE_MODE.名称用
        Me.txtITEM_NM.NnsMsg = ""
        Me.txtITEM_NM.NnsNextFocus = True
        Me.txtITEM_NM.NnsOnlyChar = ""
        Me.txtITEM_NM.NnsSelAll = True
        Me.txtITEM_NM.Nnsﾏｲﾅｽ = False
        Me.txtITEM_NM.ReadOnly = True
        Me.txtITEM_NM.Size = New System.Drawing.Size(244, 22)
        Me.txtITEM_NM.TabIndex = 0
        Me.txtITEM_NM.TabStop = False
        Me.txtITEM_NM.Tag = "3"
        Me.txtITEM_NM.Visible = False
        '
        'lblITEM
        '
        Me.lblITEM.BackColor = System.Drawing.Color.Gainsboro
        Me.lblITEM.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblITEM.Font = New System.Drawing.Font("ＭＳ ゴシック", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblITEM.Location = New System.Drawing.Point(36, 222)
        Me.lblITEM.Name = "lblITEM"
        Me.lblITEM.Size = New System.Drawing.Size(180, 22)
        Me.lblITEM.TabIndex = 16
        Me.lblITEM.Text = "アイテム:"
        Me.lblITEM.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.lblITEM.Visible = False
        '
        'txtITEM
        '
        Me.txtITEM.Anchor = System.Windows.Forms.AnchorStyles.Right
        Me.txtITEM.Font = New System.Drawing.Font("ＭＳ ゴシック", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.txtITEM.ImeMode = System.Windows.Forms.ImeMode.Disable
        Me.txtITEM.Location = New System.Drawing.Point(222, 222)
        Me.txtITEM.MaxLength = 4
        Me.txtITEM.Name = "txtITEM"
        Me.txtITEM.NnsCharMode = NnsTextBox.NnsTextBox.CHAR_MODE.全て
        Me.txtITEM.NnsDecimal = 0
        Me.txtITEM.NnsDefault = ""
        Me.txtITEM.NnsErrValue = False
        Me.txtITEM.NnsExitCheck = True
        Me.txtITEM.NnsFormat = ""
        Me.txtITEM.NnsMaxByte = 4
        Me.txtITEM.NnsMaxValue = New Decimal(New Integer() {9999, 0, 0, 0})
        Me.txtITEM.NnsMinValue = New Decimal(New Integer() {1, 0, 0, 0})
        Me.txtITEM.NnsMode = NnsTextBox.NnsTextBox.USE_MODE.数字限定
        Me.txtITEM.NnsMsg = "入力は 1-9999です。"
        Me.txtITEM.NnsNextFocus = True
        Me.txtITEM.NnsOnlyChar = ""
        Me.txtITEM.NnsSelAll = True
        Me.txtITEM.Nnsﾏｲﾅｽ = False
        Me.txtITEM.Size = New System.Drawing.Size(44, 22)
        Me.txtITEM.TabIndex = 5
        Me.txtITEM.Tag = "6"
        Me.txtITEM.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.txtITEM.Visible = False
        '
        'txtHINKUBN_NM
        '
        Me.txtHINKUBN_NM.AllowDrop = True
        Me.txtHINKUBN_NM.Font = New System.Drawing.Font("ＭＳ ゴシック", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.txtHINKUBN_NM.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.txtHINKUBN_NM.Location = New System.Drawing.Point(272, 248)
        Me.txtHINKUBN_NM.MaxLength = 20
        Me.txtHINKUBN_NM.Name = "txtHINKUBN_NM"
        Me.txtHINKUBN_NM.NnsCharMode = NnsTextBox.NnsTextBox.CHAR_MODE.全て
        Me.txtHINKUBN_NM.NnsDecimal = 0
        Me.txtHINKUBN_NM.NnsDefault = ""
        Me.txtHINKUBN_NM.NnsErrValue = False
        Me.txtHINKUBN_NM.NnsExitCheck = True
        Me.txtHINKUBN_NM.NnsFormat = ""
        Me.txtHINKUBN_NM.NnsMaxByte = 20
        Me.txtHINKUBN_NM.NnsMaxValue = New Decimal(New Integer() {9999, 0, 0, 0})
        Me.txtHINKUBN_NM.NnsMinValue = New Decimal(New Integer() {0, 0, 0, 0})
        Me.txtHINKUBN_NM.NnsMode = NnsTextBox.NnsTextBox.USE_MODE.名称用
        Me.txtHINKUBN_NM.NnsMsg = ""
        Me.txtHINKUBN_NM.NnsNextFocus = True
        Me.txtHINKUBN_NM.NnsOnlyChar = ""
        Me.txtHINKUBN_NM.NnsSelAll = True
        Me.txtHINKUBN_NM.Nnsﾏｲﾅｽ = False
        Me.txtHINKUBN_NM.ReadOnly = True
        Me.txtHINKUBN_NM.Size = New System.Drawing.Size(244, 22)
        Me.txtHINKUBN_NM.TabIndex = 0
        Me.txtHINKUBN_NM.TabStop = False
        Me.txtHINKUBN_NM.Tag = "3"
        Me.txtHINKUBN_NM.Visible = False
        '
        'lblHINKUBN
        '
        Me.lblHINKUBN.BackColor = System.Drawing.Color.Gainsboro
        Me.lblHINKUBN.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblHINKUBN.Font = New System.Drawing.Font("ＭＳ ゴシック", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblHINKUBN.Location = New System.Drawing.Point(36, 248)
        Me.lblHINKUBN.Name = "lblHINKUBN"
        Me.lblHINKUBN.Size = New System.Drawing.Size(180, 22)
        Me.lblHINKUBN.TabIndex = 19
        Me.lblHINKUBN.Text = "品番区分"
        Me.lblHINKUBN.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.lblHINKUBN.Visible = False
        '
        'txtHINKUBN
        '
        Me.txtHINKUBN.Anchor = System.Windows.Forms.AnchorStyles.Right
        Me.txtHINKUBN.Font = New System.Drawing.Font("ＭＳ ゴシック", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.txtHINKUBN.ImeMode = System.Windows.Forms.ImeMode.Disable
        Me.txtHINKUBN.Location = New System.Drawing.Point(222, 248)
        Me.txtHINKUBN.MaxLength = 3
        Me.txtHINKUBN.Name = "txtHINKUBN"
        Me.txtHINKUBN.NnsCharMode = NnsTextBox.NnsTextBox.CHAR_MODE.全て
        Me.txtHINKUBN.NnsDecimal = 0
        Me.txtHINKUBN.NnsDefault = ""
        Me.txtHINKUBN.NnsErrValue = False
        Me.txtHINKUBN.NnsExitCheck = True
        Me.txtHINKUBN.NnsFormat = ""
        Me.txtHINKUBN.NnsMaxByte = 3
        Me.txtHINKUBN.NnsMaxValue = New Decimal(New Integer() {999, 0, 0, 0})
        Me.txtHINKUBN.NnsMinValue = New Decimal(New Integer() {0, 0, 0, 0})
        Me.txtHINKUBN.NnsMode = NnsTextBox.NnsTextBox.USE_MODE.数字限定
        Me.txtHINKUBN.NnsMsg = "入力は 0-999です。"
        Me.txtHINKUBN.NnsNextFocus = True
        Me.txtHINKUBN.NnsOnlyChar = ""
        Me.txtHINKUBN.NnsSelAll = True
        Me.txtHINKUBN.Nnsﾏｲﾅｽ = False
        Me.txtHINKUBN.Size = New System.Drawing.Size(44, 22)
        Me.txtHINKUBN.TabIndex = 6
        Me.txtHINKUBN.Tag = "7"
        Me.txtHINKUBN.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.txtHINKUBN.Visible = False
        '
        'txtKIKAKCD1_NM
        '
        Me.txtKIKAKCD1_NM.AllowDrop = True
        Me.txtKIKAKCD1_NM.Font = New System.Drawing.Font("ＭＳ ゴシック", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.txtKIKAKCD1_NM.ImeMode = System.Windows.Forms.ImeMode.Hiragana
        Me.txtKIKAKCD1_NM.Location = New System.Drawing.Point(756, 178)
        Me.txtKIKAKCD1_NM.MaxLength = 20
        Me.txtKIKAKCD1_NM.Name = "txtKIKAKCD1_NM"
        Me.txtKIKAKCD1_NM.NnsCharMode = NnsTextBox.NnsTextBox.CHAR_MODE.全て
        Me.txtKIKAKCD1_NM.NnsDecimal = 0
        Me.txtKIKAKCD1_NM.NnsDefault = ""
        Me.txtKIKAKCD1_NM.NnsErrValue = False
        Me.txtKIKAKCD1_NM.NnsExitCheck = True
        Me.txtKIKAKCD1_NM.NnsFormat = ""
        Me.txtKIKAKCD1_NM.NnsMaxByte = 20
        Me.txtKIKAKCD1_NM.NnsMaxValue = New Decimal(New Integer() {9999, 0, 0, 0})
        Me.txtKIKAKCD1_NM.NnsMinValue = New Decimal(New Integer() {0, 0, 0, 0})
        Me.txtKIKAKCD1_NM.NnsMode = NnsTextBox.NnsTextBox.USE_MODE.名称用
        Me.txtKIKAKCD1_NM.NnsMsg = ""
        Me.txtKIKAKCD1_NM.NnsNextFocus = True
        Me.txtKIKAKCD1_NM.NnsOnlyChar = ""
        Me.txtKIKAKCD1_NM.NnsSelAll = True
        Me.txtKIKAKCD1_NM.Nnsﾏｲﾅｽ = False
        Me.txtKIKAKCD1_NM.ReadOnly = True
        Me.txtKIKAKCD1_NM.Size = New System.Drawing.Size(244, 22)
        Me.txtKIKAKCD1_NM.TabIndex = 0
        Me.txtKIKAKCD1_NM.TabStop = False
        Me.txtKIKAKCD1_NM.Tag = "3"
        Me.txtKIKAKCD1_NM.Visible = False
        '
        'lblKIKAKCD1
        '
        Me.lblKIKAKCD1.AutoEllipsis = True
        Me.lblKIKAKCD1.BackColor = System.Drawing.Color.Gainsboro
        Me.lblKIKAKCD1.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblKIKAKCD1.Font = New System.Drawing.Font("ＭＳ ゴシック", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblKIKAKCD1.Location = New System.Drawing.Point(548, 176)
        Me.lblKIKAKCD1.Name = "lblKIKAKCD1"
        Me.lblKIKAKCD1.Size = New System.Drawing.Size(145, 22)
        Me.lblKIKAKCD1.TabIndex = 22
        Me.lblKIKAKCD1.Text = "素材"
        Me.lblKIKAKCD1.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.lblKIKAKCD1.Visible = False
        '
        'txtKIKAKCD1
        '
        Me.txtKIKAKCD1.Anchor = System.Windows.Forms.AnchorStyles.Right
        Me.txtKIKAKCD1.Font = New System.Drawing.Font("ＭＳ ゴシック", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.txtKIKAKCD1.ImeMode = System.Windows.Forms.ImeMode.Disable
        Me.txtKIKAKCD1.Location = New System.Drawing.Point(704, 177)
        Me.txtKIKAKCD1.MaxLength = 3
        Me.txtKIKAKCD1.Name = "txtKIKAKCD1"
        Me.txtKIKAKCD1.NnsCharMode = NnsTextBox.NnsTextBox.CHAR_MODE.全て
        Me.txtKIKAKCD1.NnsDecimal = 0
        Me.txtKIKAKCD1.NnsDefault = ""
        Me.txtKIKAKCD1.NnsErrValue = False
        Me.txtKIKAKCD1.NnsExitCheck = False
        Me.txtKIKAKCD1.NnsFormat = ""
        Me.txtKIKAKCD1.NnsMaxByte = 3
        Me.txtKIKAKCD1.NnsMaxValue = New Decimal(New Integer() {999, 0, 0, 0})
        Me.txtKIKAKCD1.NnsMinValue = New Decimal(New Integer() {1, 0, 0, 0})
        Me.txtKIKAKCD1.NnsMode = NnsTextBox.NnsTextBox.USE_MODE.数字限定
        Me.txtKIKAKCD1.NnsMsg = "入力は 1-999です。"
        Me.txtKIKAKCD1.NnsNextFocus = True
        Me.txtKIKAKCD1.NnsOnlyChar = ""
        Me.txtKIKAKCD1.NnsSelAll = True
        Me.txtKIKAKCD1.Nnsﾏｲﾅｽ = False
        Me.txtKIKAKCD1.Size = New System.Drawing.Size(44, 22)
        Me.txtKIKAKCD1.TabIndex = 8
        Me.txtKIKAKCD1.Tag = "9"
        Me.txtKIKAKCD1.Text = " "
        Me.txtKIKAKCD1.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.txtKIKAKCD1.Visible = False
        '
        'txtKIKAKCD2_NM
        '
        Me.txtKIKAKCD2_NM.AllowDrop = True
        Me.txtKIKAKCD2_NM.Font = New System.Drawing.Font("ＭＳ ゴシック", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.txtKIKAKCD2_NM.ImeMode = System.Windows.Forms.ImeMode.Hiragana
        Me.txtKIKAKCD2_NM.Location = New System.Drawing.Point(756, 200)
        Me.txtKIKAKCD2_NM.MaxLength = 20
        Me.txtKIKAKCD2_NM.Name = "txtKIKAKCD2_NM"
        Me.txtKIKAKCD2_NM.NnsCharMode = NnsTextBox.NnsTextBox.CHAR_MODE.全て
        Me.txtKIKAKCD2_NM.NnsDecimal = 0
        Me.txtKIKAKCD2_NM.NnsDefault = ""
        Me.txtKIKAKCD2_NM.NnsErrValue = False
        Me.txtKIKAKCD2_NM.NnsExitCheck = True
        Me.txtKIKAKCD2_NM.NnsFormat = ""
        Me.txtKIKAKCD2_NM.NnsMaxByte = 20
        Me.txtKIKAKCD2_NM.NnsMaxValue = New Decimal(New Integer() {9999, 0, 0, 0})
        Me.txtKIKAKCD2_NM.NnsMinValue = New Decimal(New Integer() {0, 0, 0, 0})
        Me.txtKIKAKCD2_NM.NnsMode = NnsTextBox.NnsTextBox.USE_MODE.名称用
        Me.txtKIKAKCD2_NM.NnsMsg = ""
        Me.txtKIKAKCD2_NM.NnsNextFocus = True
        Me.txtKIKAKCD2_NM.NnsOnlyChar = ""
        Me.txtKIKAKCD2_NM.NnsSelAll = True
        Me.txtKIKAKCD2_NM.Nnsﾏｲﾅｽ = False
        Me.txtKIKAKCD2_NM.ReadOnly = True
        Me.txtKIKAKCD2_NM.Size = New System.Drawing.Size(244, 22)
        Me.txtKIKAKCD2_NM.TabIndex = 0
        Me.txtKIKAKCD2_NM.TabStop = False
        Me.txtKIKAKCD2_NM.Tag = "3"
        Me.txtKIKAKCD2_NM.Visible = False
        '
        'lblKIKAKCD2
        '
        Me.lblKIKAKCD2.AutoEllipsis = True
        Me.lblKIKAKCD2.BackColor = System.Drawing.Color.Gainsboro
        Me.lblKIKAKCD2.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblKIKAKCD2.Font = New System.Drawing.Font("ＭＳ ゴシック", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblKIKAKCD2.Location = New System.Drawing.Point(547, 199)
        Me.lblKIKAKCD2.Name = "lblKIKAKCD2"
        Me.lblKIKAKCD2.Size = New System.Drawing.Size(145, 22)
        Me.lblKIKAKCD2.TabIndex = 25
        Me.lblKIKAKCD2.Text = "柄"
        Me.lblKIKAKCD2.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.lblKIKAKCD2.Visible = False
        '
        'txtKIKAKCD2
        '
        Me.txtKIKAKCD2.Anchor = System.Windows.Forms.AnchorStyles.Right
        Me.txtKIKAKCD2.Font = New System.Drawing.Font("ＭＳ ゴシック", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.txtKIKAKCD2.ImeMode = System.Windows.Forms.ImeMode.Disable
        Me.txtKIKAKCD2.Location = New System.Drawing.Point(704, 199)
        Me.txtKIKAKCD2.MaxLength = 3
        Me.txtKIKAKCD2.Name = "txtKIKAKCD2"
        Me.txtKIKAKCD2.NnsCharMode = NnsTextBox.NnsTextBox.CHAR_MODE.全て
        Me.txtKIKAKCD2.NnsDecimal = 0
        Me.txtKIKAKCD2.NnsDefault = ""
        Me.txtKIKAKCD2.NnsErrValue = False
        Me.txtKIKAKCD2.NnsExitCheck = False
        Me.txtKIKAKCD2.NnsFormat = ""
        Me.txtKIKAKCD2.NnsMaxByte = 3
        Me.txtKIKAKCD2.NnsMaxValue = New Decimal(New Integer() {999, 0, 0, 0})
        Me.txtKIKAKCD2.NnsMinValue = New Decimal(New Integer() {1, 0, 0, 0})
        Me.txtKIKAKCD2.NnsMode = NnsTextBox.NnsTextBox.USE_MODE.数字限定
        Me.txtKIKAKCD2.NnsMsg = "入力は 1-999です。"
        Me.txtKIKAKCD2.NnsNextFocus = True
        Me.txtKIKAKCD2.NnsOnlyChar = ""
        Me.txtKIKAKCD2.NnsSelAll = True
        Me.txtKIKAKCD2.Nnsﾏｲﾅｽ = False
        Me.txtKIKAKCD2.Size = New System.Drawing.Size(44, 22)
        Me.txtKIKAKCD2.TabIndex = 9
        Me.txtKIKAKCD2.Tag = "10"
        Me.txtKIKAKCD2.Text = " "
        Me.txtKIKAKCD2.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.txtKIKAKCD2.Visible = False
        '
        'txtKIKAKCD3_NM
        '
        Me.txtKIKAKCD3_NM.AllowDrop = True
        Me.txtKIKAKCD3_NM.Font = New System.Drawing.Font("ＭＳ ゴシック", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.txtKIKAKCD3_NM.ImeMode = System.Windows.Forms.ImeMode.Hiragana
        Me.txtKIKAKCD3_NM.Location = New System.Drawing.Point(756, 222)
        Me.txtKIKAKCD3_NM.MaxLength = 20
        Me.txtKIKAKCD3_NM.Name = "txtKIKAKCD3_NM"
        Me.txtKIKAKCD3_NM.NnsCharMode = NnsTextBox.NnsTextBox.CHAR_MODE.全て
        Me.txtKIKAKCD3_NM.NnsDecimal = 0
        Me.txtKIKAKCD3_NM.NnsDefault = ""
        Me.txtKIKAKCD3_NM.NnsErrValue = False
        Me.txtKIKAKCD3_NM.NnsExitCheck = True
        Me.txtKIKAKCD3_NM.NnsFormat = ""
        Me.txtKIKAKCD3_NM.NnsMaxByte = 20
        Me.txtKIKAKCD3_NM.NnsMaxValue = New Decimal(New Integer() {9999, 0, 0, 0})
        Me.txtKIKAKCD3_NM.NnsMinValue = New Decimal(New Integer() {0, 0, 0, 0})
        Me.txtKIKAKCD3_NM.NnsMode = NnsTextBox.NnsTextBox.USE_MODE.名称用
        Me.txtKIKAKCD3_NM.NnsMsg = ""
        Me.txtKIKAKCD3_NM.NnsNextFocus = True
        Me.txtKIKAKCD3_NM.NnsOnlyChar = ""
        Me.txtKIKAKCD3_NM.NnsSelAll = True
        Me.txtKIKAKCD3_NM.Nnsﾏｲﾅｽ = False
        Me.txtKIKAKCD3_NM.ReadOnly = True
        Me.txtKIKAKCD3_NM.Size = New System.Drawing.Size(244, 22)
        Me.txtKIKAKCD3_NM.TabIndex = 0
        Me.txtKIKAKCD3_NM.TabStop = False
        Me.txtKIKAKCD3_NM.Tag = "3"
        Me.txtKIKAKCD3_NM.Visible = False
        '
        'lblKIKAKCD3
        '
        Me.lblKIKAKCD3.AutoEllipsis = True
        Me.lblKIKAKCD3.BackColor = System.Drawing.Color.Gainsboro
        Me.lblKIKAKCD3.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblKIKAKCD3.Font = New System.Drawing.Font("ＭＳ ゴシック", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblKIKAKCD3.Location = New System.Drawing.Point(547, 221)
        Me.lblKIKAKCD3.Name = "lblKIKAKCD3"
        Me.lblKIKAKCD3.Size = New System.Drawing.Size(145, 22)
        Me.lblKIKAKCD3.TabIndex = 28
        Me.lblKIKAKCD3.Text = "衿"
        Me.lblKIKAKCD3.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.lblKIKAKCD3.Visible = False
        '
        'txtKIKAKCD3
        '
        Me.txtKIKAKCD3.Anchor = System.Windows.Forms.AnchorStyles.Right
        Me.txtKIKAKCD3.Font = New System.Drawing.Font("ＭＳ ゴシック", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.txtKIKAKCD3.ImeMode = System.Windows.Forms.ImeMode.Disable
        Me.txtKIKAKCD3.Location = New System.Drawing.Point(704, 221)
        Me.txtKIKAKCD3.MaxLength = 3
        Me.txtKIKAKCD3.Name = "txtKIKAKCD3"
        Me.txtKIKAKCD3.NnsCharMode = NnsTextBox.NnsTextBox.CHAR_MODE.全て
        Me.txtKIKAKCD3.NnsDecimal = 0
        Me.txtKIKAKCD3.NnsDefault = ""
        Me.txtKIKAKCD3.NnsErrValue = False
        Me.txtKIKAKCD3.NnsExitCheck = False
        Me.txtKIKAKCD3.NnsFormat = ""
        Me.txtKIKAKCD3.NnsMaxByte = 3
        Me.txtKIKAKCD3.NnsMaxValue = New Decimal(New Integer() {999, 0, 0, 0})
        Me.txtKIKAKCD3.NnsMinValue = New Decimal(New Integer() {1, 0, 0, 0})
        Me.txtKIKAKCD3.NnsMode = NnsTextBox.NnsTextBox.USE_MODE.数字限定
        Me.txtKIKAKCD3.NnsMsg = "入力は 1-999です。"
        Me.txtKIKAKCD3.NnsNextFocus = True
        Me.txtKIKAKCD3.NnsOnlyChar = ""
        Me.txtKIKAKCD3.NnsSelAll = True
        Me.txtKIKAKCD3.Nnsﾏｲﾅｽ = False
        Me.txtKIKAKCD3.Size = New System.Drawing.Size(44, 22)
        Me.txtKIKAKCD3.TabIndex = 10
        Me.txtKIKAKCD3.Tag = "10"
        Me.txtKIKAKCD3.Text = " "
        Me.txtKIKAKCD3.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.txtKIKAKCD3.Visible = False
        '
        'txtKIKAKCD4_NM
        '
        Me.txtKIKAKCD4_NM.AllowDrop = True
        Me.txtKIKAKCD4_NM.Font = New System.Drawing.Font("ＭＳ ゴシック", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.txtKIKAKCD4_NM.ImeMode = System.Windows.Forms.ImeMode.Hiragana
        Me.txtKIKAKCD4_NM.Location = New System.Drawing.Point(756, 244)
        Me.txtKIKAKCD4_NM.MaxLength = 20
        Me.txtKIKAKCD4_NM.Name = "txtKIKAKCD4_NM"
        Me.txtKIKAKCD4_NM.NnsCharMode = NnsTextBox.NnsTextBox.CHAR_MODE.全て
        Me.txtKIKAKCD4_NM.NnsDecimal = 0
        Me.txtKIKAKCD4_NM.NnsDefault = ""
        Me.txtKIKAKCD4_NM.NnsErrValue = False
        Me.txtKIKAKCD4_NM.NnsExitCheck = True
        Me.txtKIKAKCD4_NM.NnsFormat = ""
        Me.txtKIKAKCD4_NM.NnsMaxByte = 20
        Me.txtKIKAKCD4_NM.NnsMaxValue = New Decimal(New Integer() {9999, 0, 0, 0})
        Me.txtKIKAKCD4_NM.NnsMinValue = New Decimal(New Integer() {0, 0, 0, 0})
        Me.txtKIKAKCD4_NM.NnsMode = NnsTextBox.NnsTextBox.USE_MODE.名称用
        Me.txtKIKAKCD4_NM.NnsMsg = ""
        Me.txtKIKAKCD4_NM.NnsNextFocus = True
        Me.txtKIKAKCD4_NM.NnsOnlyChar = ""
        Me.txtKIKAKCD4_NM.NnsSelAll = True
        Me.txtKIKAKCD4_NM.Nnsﾏｲﾅｽ = False
        Me.txtKIKAKCD4_NM.ReadOnly = True
        Me.txtKIKAKCD4_NM.Size = New System.Drawing.Size(244, 22)
        Me.txtKIKAKCD4_NM.TabIndex = 0
        Me.txtKIKAKCD4_NM.TabStop = False
        Me.txtKIKAKCD4_NM.Tag = "3"
        Me.txtKIKAKCD4_NM.Visible = False
        '
        'lblKIKAKCD4
        '
        Me.lblKIKAKCD4.AutoEllipsis = True
        Me.lblKIKAKCD4.BackColor = System.Drawing.Color.Gainsboro
        Me.lblKIKAKCD4.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblKIKAKCD4.Font = New System.Drawing.Font("ＭＳ ゴシック", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblKIKAKCD4.Location = New System.Drawing.Point(547, 243)
        Me.lblKIKAKCD4.Name = "lblKIKAKCD4"
        Me.lblKIKAKCD4.Size = New System.Drawing.Size(145, 22)
        Me.lblKIKAKCD4.TabIndex = 31
        Me.lblKIKAKCD4.Text = "着丈"
        Me.lblKIKAKCD4.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.lblKIKAKCD4.Visible = False
        '
        'txtKIKAKCD4
        '
        Me.txtKIKAKCD4.Anchor = System.Windows.Forms.AnchorStyles.Right
        Me.txtKIKAKCD4.Font = New System.Drawing.Font("ＭＳ ゴシック", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.txtKIKAKCD4.ImeMode = System.Windows.Forms.ImeMode.Disable
        Me.txtKIKAKCD4.Location = New System.Drawing.Point(704, 243)
        Me.txtKIKAKCD4.MaxLength = 3
        Me.txtKIKAKCD4.Name = "txtKIKAKCD4"
        Me.txtKIKAKCD4.NnsCharMode = NnsTextBox.NnsTextBox.CHAR_MODE.全て
        Me.txtKIKAKCD4.NnsDecimal = 0
        Me.txtKIKAKCD4.NnsDefault = ""
        Me.txtKIKAKCD4.NnsErrValue = False
        Me.txtKIKAKCD4.NnsExitCheck = False
        Me.txtKIKAKCD4.NnsFormat = ""
        Me.txtKIKAKCD4.NnsMaxByte = 3
        Me.txtKIKAKCD4.NnsMaxValue = New Decimal(New Integer() {999, 0, 0, 0})
        Me.txtKIKAKCD4.NnsMinValue = New Decimal(New Integer() {1, 0, 0, 0})
        Me.txtKIKAKCD4.NnsMode = NnsTextBox.NnsTextBox.USE_MODE.数字限定
        Me.txtKIKAKCD4.NnsMsg = "入力は 1-999です。"
        Me.txtKIKAKCD4.NnsNextFocus = True
        Me.txtKIKAKCD4.NnsOnlyChar = ""
        Me.txtKIKAKCD4.NnsSelAll = True
        Me.txtKIKAKCD4.Nnsﾏｲﾅｽ = False
        Me.txtKIKAKCD4.Size = New System.Drawing.Size(44, 22)
        Me.txtKIKAKCD4.TabIndex = 11
        Me.txtKIKAKCD4.Tag = "11"
        Me.txtKIKAKCD4.Text = " "
        Me.txtKIKAKCD4.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.txtKIKAKCD4.Visible = False
        '
        'txtKIKAKCD5_NM
        '
        Me.txtKIKAKCD5_NM.AllowDrop = True
        Me.txtKIKAKCD5_NM.Font = New System.Drawing.Font("ＭＳ ゴシック", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.txtKIKAKCD5_NM.ImeMode = System.Windows.Forms.ImeMode.Hiragana
        Me.txtKIKAKCD5_NM.Location = New System.Drawing.Point(756, 266)
        Me.txtKIKAKCD5_NM.MaxLength = 20
        Me.txtKIKAKCD5_NM.Name = "txtKIKAKCD5_NM"
        Me.txtKIKAKCD5_NM.NnsCharMode = NnsTextBox.NnsTextBox.CHAR_MODE.全て
        Me.txtKIKAKCD5_NM.NnsDecimal = 0
        Me.txtKIKAKCD5_NM.NnsDefault = ""
        Me.txtKIKAKCD5_NM.NnsErrValue = False
        Me.txtKIKAKCD5_NM.NnsExitCheck = True
        Me.txtKIKAKCD5_NM.NnsFormat = ""
        Me.txtKIKAKCD5_NM.NnsMaxByte = 20
        Me.txtKIKAKCD5_NM.NnsMaxValue = New Decimal(New Integer() {9999, 0, 0, 0})
        Me.txtKIKAKCD5_NM.NnsMinValue = New Decimal(New Integer() {0, 0, 0, 0})
        Me.txtKIKAKCD5_NM.NnsMode = NnsTextBox.NnsTextBox.USE_MODE.名称用
        Me.txtKIKAKCD5_NM.NnsMsg = ""
        Me.txtKIKAKCD5_NM.NnsNextFocus = True
        Me.txtKIKAKCD5_NM.NnsOnlyChar = ""
        Me.txtKIKAKCD5_NM.NnsSelAll = True
        Me.txtKIKAKCD5_NM.Nnsﾏｲﾅｽ = False
        Me.txtKIKAKCD5_NM.ReadOnly = True
        Me.txtKIKAKCD5_NM.Size = New System.Drawing.Size(244, 22)
        Me.txtKIKAKCD5_NM.TabIndex = 0
        Me.txtKIKAKCD5_NM.TabStop = False
        Me.txtKIKAKCD5_NM.Tag = "3"
        Me.txtKIKAKCD5_NM.Visible = False
        '
        'lblKIKAKCD5
        '
        Me.lblKIKAKCD5.AutoEllipsis = True
        Me.lblKIKAKCD5.BackColor = System.Drawing.Color.Gainsboro
        Me.lblKIKAKCD5.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblKIKAKCD5.Font = New System.Drawing.Font("ＭＳ ゴシック", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblKIKAKCD5.Location = New System.Drawing.Point(547, 265)
        Me.lblKIKAKCD5.Name = "lblKIKAKCD5"
        Me.lblKIKAKCD5.Size = New System.Drawing.Size(145, 22)
        Me.lblKIKAKCD5.TabIndex = 34
        Me.lblKIKAKCD5.Text = "袖丈"
        Me.lblKIKAKCD5.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.lblKIKAKCD5.Visible = False
        '
        'txtKIKAKCD5
        '
        Me.txtKIKAKCD5.Anchor = System.Windows.Forms.AnchorStyles.Right
        Me.txtKIKAKCD5.Font = New System.Drawing.Font("ＭＳ ゴシック", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.txtKIKAKCD5.ImeMode = System.Windows.Forms.ImeMode.Disable
        Me.txtKIKAKCD5.Location = New System.Drawing.Point(704, 265)
        Me.txtKIKAKCD5.MaxLength = 3
        Me.txtKIKAKCD5.Name = "txtKIKAKCD5"
        Me.txtKIKAKCD5.NnsCharMode = NnsTextBox.NnsTextBox.CHAR_MODE.全て
        Me.txtKIKAKCD5.NnsDecimal = 0
        Me.txtKIKAKCD5.NnsDefault = ""
        Me.txtKIKAKCD5.NnsErrValue = False
        Me.txtKIKAKCD5.NnsExitCheck = False
        Me.txtKIKAKCD5.NnsFormat = ""
        Me.txtKIKAKCD5.NnsMaxByte = 3
        Me.txtKIKAKCD5.NnsMaxValue = New Decimal(New Integer() {999, 0, 0, 0})
        Me.txtKIKAKCD5.NnsMinValue = New Decimal(New Integer() {1, 0, 0, 0})
        Me.txtKIKAKCD5.NnsMode = NnsTextBox.NnsTextBox.USE_MODE.数字限定
        Me.txtKIKAKCD5.NnsMsg = "入力は 1-999です。"
        Me.txtKIKAKCD5.NnsNextFocus = True
        Me.txtKIKAKCD5.NnsOnlyChar = ""
        Me.txtKIKAKCD5.NnsSelAll = True
        Me.txtKIKAKCD5.Nnsﾏｲﾅｽ = False
        Me.txtKIKAKCD5.Size = New System.Drawing.Size(44, 22)
        Me.txtKIKAKCD5.TabIndex = 12
        Me.txtKIKAKCD5.Tag = "12"
        Me.txtKIKAKCD5.Text = " "
        Me.txtKIKAKCD5.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.txtKIKAKCD5.Visible = False
        '
        'txtKIKAKCD6_NM
        '
        Me.txtKIKAKCD6_NM.AllowDrop = True
        Me.txtKIKAKCD6_NM.Font = New System.Drawing.Font("ＭＳ ゴシック", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.txtKIKAKCD6_NM.ImeMode = System.Windows.Forms.ImeMode.Hiragana
        Me.txtKIKAKCD6_NM.Location = New System.Drawing.Point(756, 288)
        Me.txtKIKAKCD6_NM.MaxLength = 20
        Me.txtKIKAKCD6_NM.Name = "txtKIKAKCD6_NM"
        Me.txtKIKAKCD6_NM.NnsCharMode = NnsTextBox.NnsTextBox.CHAR_MODE.全て
        Me.txtKIKAKCD6_NM.NnsDecimal = 0
        Me.txtKIKAKCD6_NM.NnsDefault = ""
        Me.txtKIKAKCD6_NM.NnsErrValue = False
        Me.txtKIKAKCD6_NM.NnsExitCheck = True
        Me.txtKIKAKCD6_NM.NnsFormat = ""
        Me.txtKIKAKCD6_NM.NnsMaxByte = 20
        Me.txtKIKAKCD6_NM.NnsMaxValue = New Decimal(New Integer() {9999, 0, 0, 0})
        Me.txtKIKAKCD6_NM.NnsMinValue = New Decimal(New Integer() {0, 0, 0, 0})
        Me.txtKIKAKCD6_NM.NnsMode = NnsTextBox.NnsTextBox.USE_MODE.名称用
        Me.txtKIKAKCD6_NM.NnsMsg = ""
        Me.txtKIKAKCD6_NM.NnsNextFocus = True
        Me.txtKIKAKCD6_NM.NnsOnlyChar = ""
        Me.txtKIKAKCD6_NM.NnsSelAll = True
        Me.txtKIKAKCD6_NM.Nnsﾏｲﾅｽ = False
        Me.txtKIKAKCD6_NM.ReadOnly = True
        Me.txtKIKAKCD6_NM.Size = New System.Drawing.Size(244, 22)
        Me.txtKIKAKCD6_NM.TabIndex = 0
        Me.txtKIKAKCD6_NM.TabStop = False
        Me.txtKIKAKCD6_NM.Tag = "3"
        Me.txtKIKAKCD6_NM.Visible = False
        '
        'lblKIKAKCD6
        '
        Me.lblKIKAKCD6.AutoEllipsis = True
        Me.lblKIKAKCD6.BackColor = System.Drawing.Color.Gainsboro
        Me.lblKIKAKCD6.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblKIKAKCD6.Font = New System.Drawing.Font("ＭＳ ゴシック", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblKIKAKCD6.Location = New System.Drawing.Point(547, 287)
        Me.lblKIKAKCD6.Name = "lblKIKAKCD6"
        Me.lblKIKAKCD6.Size = New System.Drawing.Size(145, 22)
        Me.lblKIKAKCD6.TabIndex = 37
        Me.lblKIKAKCD6.Text = "アクセント"
        Me.lblKIKAKCD6.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.lblKIKAKCD6.Visible = False
        '
        'txtKIKAKCD6
        '
        Me.txtKIKAKCD6.Anchor = System.Windows.Forms.AnchorStyles.Right
        Me.txtKIKAKCD6.Font = New System.Drawing.Font("ＭＳ ゴシック", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.txtKIKAKCD6.ImeMode = System.Windows.Forms.ImeMode.Disable
        Me.txtKIKAKCD6.Location = New System.Drawing.Point(704, 287)
        Me.txtKIKAKCD6.MaxLength = 3
        Me.txtKIKAKCD6.Name = "txtKIKAKCD6"
        Me.txtKIKAKCD6.NnsCharMode = NnsTextBox.NnsTextBox.CHAR_MODE.全て
        Me.txtKIKAKCD6.NnsDecimal = 0
        Me.txtKIKAKCD6.NnsDefault = ""
        Me.txtKIKAKCD6.NnsErrValue = False
        Me.txtKIKAKCD6.NnsExitCheck = False
        Me.txtKIKAKCD6.NnsFormat = ""
        Me.txtKIKAKCD6.NnsMaxByte = 3
        Me.txtKIKAKCD6.NnsMaxValue = New Decimal(New Integer() {999, 0, 0, 0})
        Me.txtKIKAKCD6.NnsMinValue = New Decimal(New Integer() {1, 0, 0, 0})
        Me.txtKIKAKCD6.NnsMode = NnsTextBox.NnsTextBox.USE_MODE.数字限定
        Me.txtKIKAKCD6.NnsMsg = "入力は 1-999です。"
        Me.txtKIKAKCD6.NnsNextFocus = True
        Me.txtKIKAKCD6.NnsOnlyChar = ""
        Me.txtKIKAKCD6.NnsSelAll = True
        Me.txtKIKAKCD6.Nnsﾏｲﾅｽ = False
        Me.txtKIKAKCD6.Size = New System.Drawing.Size(44, 22)
        Me.txtKIKAKCD6.TabIndex = 13
        Me.txtKIKAKCD6.Tag = "13"
        Me.txtKIKAKCD6.Text = " "
        Me.txtKIKAKCD6.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.txtKIKAKCD6.Visible = False
        '
        'txtNM
        '
        Me.txtNM.AllowDrop = True
        Me.txtNM.Font = New System.Drawing.Font("ＭＳ ゴシック", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.txtNM.ImeMode = System.Windows.Forms.ImeMode.Off
        Me.txtNM.Location = New System.Drawing.Point(224, 176)
        Me.txtNM.MaxLength = 20
        Me.txtNM.Name = "txtNM"
        Me.txtNM.NnsCharMode = NnsTextBox.NnsTextBox.CHAR_MODE.全て
        Me.txtNM.NnsDecimal = 0
        Me.txtNM.NnsDefault = ""
        Me.txtNM.NnsErrValue = False
        Me.txtNM.NnsExitCheck = True
        Me.txtNM.NnsFormat = ""
        Me.txtNM.NnsMaxByte = 20
        Me.txtNM.NnsMaxValue = New Decimal(New Integer() {9999, 0, 0, 0})
        Me.txtNM.NnsMinValue = New Decimal(New Integer() {0, 0, 0, 0})
        Me.txtNM.NnsMode = NnsTextBox.NnsTextBox.USE_MODE.名称用
        Me.txtNM.NnsMsg = ""
        Me.txtNM.NnsNextFocus = True
        Me.txtNM.NnsOnlyChar = ""
        Me.txtNM.NnsSelAll = True
        Me.txtNM.Nnsﾏｲﾅｽ = False
        Me.txtNM.Size = New System.Drawing.Size(294, 22)
        Me.txtNM.TabIndex = 3
        Me.txtNM.Tag = "4"
        Me.txtNM.Visible = False
        '
        'lblNm
        '
        Me.lblNm.BackColor = System.Drawing.Color.Gainsboro
        Me.lblNm.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblNm.Font = New System.Drawing.Font("ＭＳ ゴシック", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblNm.Location = New System.Drawing.Point(38, 176)
        Me.lblNm.Name = "lblNm"
        Me.lblNm.Size = New System.Drawing.Size(180, 22)
        Me.lblNm.TabIndex = 41
        Me.lblNm.Text = "品番名:"
        Me.lblNm.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.lblNm.Visible = False
        '
        'txtLABELNO_NM
        '
        Me.txtLABELNO_NM.AllowDrop = True
        Me.txtLABELNO_NM.Font = New System.Drawing.Font("ＭＳ ゴシック", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.txtLABELNO_NM.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.txtLABELNO_NM.Location = New System.Drawing.Point(272, 272)
        Me.txtLABELNO_NM.MaxLength = 20
        Me.txtLABELNO_NM.Name = "txtLABELNO_NM"
        Me.txtLABELNO_NM.NnsCharMode = NnsTextBox.NnsTextBox.CHAR_MODE.全て
        Me.txtLABELNO_NM.NnsDecimal = 0
        Me.txtLABELNO_NM.NnsDefault = ""
        Me.txtLABELNO_NM.NnsErrValue = False
        Me.txtLABELNO_NM.NnsExitCheck = True
        Me.txtLABELNO_NM.NnsFormat = ""
        Me.txtLABELNO_NM.NnsMaxByte = 20
        Me.txtLABELNO_NM.NnsMaxValue = New Decimal(New Integer() {9999, 0, 0, 0})
        Me.txtLABELNO_NM.NnsMinValue = New Decimal(New Integer() {0, 0, 0, 0})
        Me.txtLABELNO_NM.NnsMode = NnsTextBox.NnsTextBox.USE_MODE.名称用
        Me.txtLABELNO_NM.NnsMsg = ""
        Me.txtLABELNO_NM.NnsNextFocus = True
        Me.txtLABELNO_NM.NnsOnlyChar = ""
        Me.txtLABELNO_NM.NnsSelAll = True
        Me.txtLABELNO_NM.Nnsﾏｲﾅｽ = False
        Me.txtLABELNO_NM.ReadOnly = True
        Me.txtLABELNO_NM.Size = New System.Drawing.Size(244, 22)
        Me.txtLABELNO_NM.TabIndex = 0
        Me.txtLABELNO_NM.TabStop = False
        Me.txtLABELNO_NM.Tag = "3"
        Me.txtLABELNO_NM.Visible = False
        '
        'lblLABELNO
        '
        Me.lblLABELNO.BackColor = System.Drawing.Color.Gainsboro
        Me.lblLABELNO.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblLABELNO.Font = New System.Drawing.Font("ＭＳ ゴシック", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblLABELNO.Location = New System.Drawing.Point(36, 272)
        Me.lblLABELNO.Name = "lblLABELNO"
        Me.lblLABELNO.Size = New System.Drawing.Size(180, 22)
        Me.lblLABELNO.TabIndex = 43
        Me.lblLABELNO.Text = "ラベル種別："
        Me.lblLABELNO.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.lblLABELNO.Visible = False
        '
        'txtLABELNO
        '
        Me.txtLABELNO.Anchor = System.Windows.Forms.AnchorStyles.Right
        Me.txtLABELNO.Font = New System.Drawing.Font("ＭＳ ゴシック", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.txtLABELNO.ImeMode = System.Windows.Forms.ImeMode.Disable
        Me.txtLABELNO.Location = New System.Drawing.Point(222, 272)
        Me.txtLABELNO.MaxLength = 2
        Me.txtLABELNO.Name = "txtLABELNO"
        Me.txtLABELNO.NnsCharMode = NnsTextBox.NnsTextBox.CHAR_MODE.全て
        Me.txtLABELNO.NnsDecimal = 0
        Me.txtLABELNO.NnsDefault = ""
        Me.txtLABELNO.NnsErrValue = False
        Me.txtLABELNO.NnsExitCheck = True
        Me.txtLABELNO.NnsFormat = ""
        Me.txtLABELNO.NnsMaxByte = 2
        Me.txtLABELNO.NnsMaxValue = New Decimal(New Integer() {99, 0, 0, 0})
        Me.txtLABELNO.NnsMinValue = New Decimal(New Integer() {0, 0, 0, 0})
        Me.txtLABELNO.NnsMode = NnsTextBox.NnsTextBox.USE_MODE.数字限定
        Me.txtLABELNO.NnsMsg = "入力は 1-99です。"
        Me.txtLABELNO.NnsNextFocus = True
        Me.txtLABELNO.NnsOnlyChar = ""
        Me.txtLABELNO.NnsSelAll = True
        Me.txtLABELNO.Nnsﾏｲﾅｽ = False
        Me.txtLABELNO.Size = New System.Drawing.Size(44, 22)
        Me.txtLABELNO.TabIndex = 7
        Me.txtLABELNO.Tag = "8"
        Me.txtLABELNO.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.txtLABELNO.Visible = False
        '
        'dgvSyohn
        '
        Me.dgvSyohn.BackgroundColor = System.Drawing.Color.White
        Me.dgvSyohn.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        DataGridViewCellStyle1.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle1.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        DataGridViewCellStyle1.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        DataGridViewCellStyle1.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle1.SelectionBackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        DataGridViewCellStyle1.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle1.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.dgvSyohn.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle1
        Me.dgvSyohn.ColumnHeadersHeight = 25
        Me.dgvSyohn.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.商品コード, Me.サイズ, Me.カラー, Me.委託, Me.下代, Me.原価, Me.ﾌﾟﾚｽ検品, Me.上代, Me.最初投入日})
        Me.dgvSyohn.Location = New System.Drawing.Point(36, 352)
        Me.dgvSyohn.MultiSelect = False
        Me.dgvSyohn.Name = "dgvSyohn"
        Me.dgvSyohn.ReadOnly = True
        Me.dgvSyohn.RowHeadersVisible = False
        Me.dgvSyohn.RowTemplate.Height = 21
        Me.dgvSyohn.Size = New System.Drawing.Size(480, 236)
        Me.dgvSyohn.TabIndex = 45
        Me.dgvSyohn.Visible = False
        '
        '商品コード
        '
        Me.商品コード.DataPropertyName = "ACD"
        DataGridViewCellStyle2.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle2.Format = "#0"
        Me.商品コード.DefaultCellStyle = DataGridViewCellStyle2
        Me.商品コード.HeaderText = "商品コード"
        Me.商品コード.Name = "商品コード"
        Me.商品コード.ReadOnly = True
        Me.商品コード.Width = 128
        '
        'サイズ
        '
        Me.サイズ.DataPropertyName = "ASIZE"
        DataGridViewCellStyle3.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        Me.サイズ.DefaultCellStyle = DataGridViewCellStyle3
        Me.サイズ.HeaderText = "サイズ"
        Me.サイズ.Name = "サイズ"
        Me.サイズ.ReadOnly = True
        '
        'カラー
        '
        Me.カラー.DataPropertyName = "ACOLO"
        DataGridViewCellStyle4.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        Me.カラー.DefaultCellStyle = DataGridViewCellStyle4
        Me.カラー.HeaderText = "カラー"
        Me.カラー.Name = "カラー"
        Me.カラー.ReadOnly = True
        '
        '委託
        '
        Me.委託.DataPropertyName = "AITAK"
        DataGridViewCellStyle5.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        Me.委託.DefaultCellStyle = DataGridViewCellStyle5
        Me.委託.HeaderText = "委託"
        Me.委託.Name = "委託"
        Me.委託.ReadOnly = True
        '
        '下代
        '
        Me.下代.DataPropertyName = "ADKIN"
        DataGridViewCellStyle6.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle6.Format = "#,##0"
        Me.下代.DefaultCellStyle = DataGridViewCellStyle6
        Me.下代.HeaderText = "下代"
        Me.下代.Name = "下代"
        Me.下代.ReadOnly = True
        '
        '原価
        '
        Me.原価.DataPropertyName = "AGENKA"
        DataGridViewCellStyle7.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle7.Format = "#,##0"
        Me.原価.DefaultCellStyle = DataGridViewCellStyle7
        Me.原価.HeaderText = "原価"
        Me.原価.Name = "原価"
        Me.原価.ReadOnly = True
        '
        'ﾌﾟﾚｽ検品
        '
        Me.ﾌﾟﾚｽ検品.DataPropertyName = "APRES"
        DataGridViewCellStyle8.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle8.Format = "#,##0"
        Me.ﾌﾟﾚｽ検品.DefaultCellStyle = DataGridViewCellStyle8
        Me.ﾌﾟﾚｽ検品.HeaderText = "ﾌﾟﾚｽ検品"
        Me.ﾌﾟﾚｽ検品.Name = "ﾌﾟﾚｽ検品"
        Me.ﾌﾟﾚｽ検品.ReadOnly = True
        '
        '上代
        '
        Me.上代.DataPropertyName = "AUKIN"
        DataGridViewCellStyle9.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle9.Format = "#,##0"
        Me.上代.DefaultCellStyle = DataGridViewCellStyle9
        Me.上代.HeaderText = "上代"
        Me.上代.Name = "上代"
        Me.上代.ReadOnly = True
        '
        '最初投入日
        '
        Me.最初投入日.DataPropertyName = "ASSDATE"
        DataGridViewCellStyle10.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle10.Format = "0000/00/00"
        Me.最初投入日.DefaultCellStyle = DataGridViewCellStyle10
        Me.最初投入日.HeaderText = "最初投入日"
        Me.最初投入日.Name = "最初投入日"
        Me.最初投入日.ReadOnly = True
        '
        'lblUkin
        '
        Me.lblUkin.BackColor = System.Drawing.Color.Gainsboro
        Me.lblUkin.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblUkin.Font = New System.Drawing.Font("ＭＳ ゴシック", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblUkin.Location = New System.Drawing.Point(36, 300)
        Me.lblUkin.Name = "lblUkin"
        Me.lblUkin.Size = New System.Drawing.Size(180, 22)
        Me.lblUkin.TabIndex = 47
        Me.lblUkin.Text = "ラベル種別："
        Me.lblUkin.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.lblUkin.Visible = False
        '
        'txtUkin
        '
        Me.txtUkin.Anchor = System.Windows.Forms.AnchorStyles.Right
        Me.txtUkin.Font = New System.Drawing.Font("ＭＳ ゴシック", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.txtUkin.ImeMode = System.Windows.Forms.ImeMode.Disable
        Me.txtUkin.Location = New System.Drawing.Point(222, 300)
        Me.txtUkin.MaxLength = 10
        Me.txtUkin.Name = "txtUkin"
        Me.txtUkin.NnsCharMode = NnsTextBox.NnsTextBox.CHAR_MODE.全て
        Me.txtUkin.NnsDecimal = 0
        Me.txtUkin.NnsDefault = ""
        Me.txtUkin.NnsErrValue = False
        Me.txtUkin.NnsExitCheck = True
        Me.txtUkin.NnsFormat = "#,##0"
        Me.txtUkin.NnsMaxByte = 10
        Me.txtUkin.NnsMaxValue = New Decimal(New Integer() {1410065407, 2, 0, 0})
        Me.txtUkin.NnsMinValue = New Decimal(New Integer() {0, 0, 0, 0})
        Me.txtUkin.NnsMode = NnsTextBox.NnsTextBox.USE_MODE.数字限定
        Me.txtUkin.NnsMsg = "入力は 0-9999999999です。"
        Me.txtUkin.NnsNextFocus = True
        Me.txtUkin.NnsOnlyChar = ""
        Me.txtUkin.NnsSelAll = True
        Me.txtUkin.Nnsﾏｲﾅｽ = False
        Me.txtUkin.Size = New System.Drawing.Size(106, 22)
        Me.txtUkin.TabIndex = 46
        Me.txtUkin.Tag = "8"
        Me.txtUkin.Text = "0"
        Me.txtUkin.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.txtUkin.Visible = False
        '
        'lblGenka
        '
        Me.lblGenka.BackColor = System.Drawing.Color.Gainsboro
        Me.lblGenka.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblGenka.Font = New System.Drawing.Font("ＭＳ ゴシック", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblGenka.Location = New System.Drawing.Point(36, 324)
        Me.lblGenka.Name = "lblGenka"
        Me.lblGenka.Size = New System.Drawing.Size(180, 22)
        Me.lblGenka.TabIndex = 49
        Me.lblGenka.Text = "ラベル種別："
        Me.lblGenka.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.lblGenka.Visible = False
        '
        'txtGenka
        '
        Me.txtGenka.Anchor = System.Windows.Forms.AnchorStyles.Right
        Me.txtGenka.Font = New System.Drawing.Font("ＭＳ ゴシック", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.txtGenka.ImeMode = System.Windows.Forms.ImeMode.Disable
        Me.txtGenka.Location = New System.Drawing.Point(222, 324)
        Me.txtGenka.MaxLength = 10
        Me.txtGenka.Name = "txtGenka"
        Me.txtGenka.NnsCharMode = NnsTextBox.NnsTextBox.CHAR_MODE.全て
        Me.txtGenka.NnsDecimal = 0
        Me.txtGenka.NnsDefault = ""
        Me.txtGenka.NnsErrValue = False
        Me.txtGenka.NnsExitCheck = True
        Me.txtGenka.NnsFormat = "#,##0"
        Me.txtGenka.NnsMaxByte = 10
        Me.txtGenka.NnsMaxValue = New Decimal(New Integer() {1410065407, 2, 0, 0})
        Me.txtGenka.NnsMinValue = New Decimal(New Integer() {0, 0, 0, 0})
        Me.txtGenka.NnsMode = NnsTextBox.NnsTextBox.USE_MODE.数字限定
        Me.txtGenka.NnsMsg = "入力は 0-9999999999です。"
        Me.txtGenka.NnsNextFocus = True
        Me.txtGenka.NnsOnlyChar = ""
        Me.txtGenka.NnsSelAll = True
        Me.txtGenka.Nnsﾏｲﾅｽ = False
        Me.txtGenka.Size = New System.Drawing.Size(106, 22)
        Me.txtGenka.TabIndex = 48
        Me.txtGenka.Tag = "8"
        Me.txtGenka.Text = "0"
        Me.txtGenka.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.txtGenka.Visible = False
        '
        'lblPres
        '
        Me.lblPres.BackColor = System.Drawing.Color.Gainsboro
        Me.lblPres.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblPres.Font = New System.Drawing.Font("ＭＳ ゴシック", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblPres.Location = New System.Drawing.Point(508, 316)
        Me.lblPres.Name = "lblPres"
        Me.lblPres.Size = New System.Drawing.Size(180, 22)
        Me.lblPres.TabIndex = 51
        Me.lblPres.Text = "ラベル種別："
        Me.lblPres.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.lblPres.Visible = False
        '
        'txtPres
        '
        Me.txtPres.Anchor = System.Windows.Forms.AnchorStyles.Right
        Me.txtPres.Font = New System.Drawing.Font("ＭＳ ゴシック", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.txtPres.ImeMode = System.Windows.Forms.ImeMode.Disable
        Me.txtPres.Location = New System.Drawing.Point(696, 312)
        Me.txtPres.MaxLength = 10
        Me.txtPres.Name = "txtPres"
        Me.txtPres.NnsCharMode = NnsTextBox.NnsTextBox.CHAR_MODE.全て
        Me.txtPres.NnsDecimal = 0
        Me.txtPres.NnsDefault = ""
        Me.txtPres.NnsErrValue = False
        Me.txtPres.NnsExitCheck = True
        Me.txtPres.NnsFormat = "#,##0"
        Me.txtPres.NnsMaxByte = 10
        Me.txtPres.NnsMaxValue = New Decimal(New Integer() {1410065407, 2, 0, 0})
        Me.txtPres.NnsMinValue = New Decimal(New Integer() {0, 0, 0, 0})
        Me.txtPres.NnsMode = NnsTextBox.NnsTextBox.USE_MODE.数字限定
        Me.txtPres.NnsMsg = "入力は 0-9999999999です。"
        Me.txtPres.NnsNextFocus = True
        Me.txtPres.NnsOnlyChar = ""
        Me.txtPres.NnsSelAll = True
        Me.txtPres.Nnsﾏｲﾅｽ = False
        Me.txtPres.Size = New System.Drawing.Size(106, 22)
        Me.txtPres.TabIndex = 50
        Me.txtPres.Tag = "8"
        Me.txtPres.Text = "0"
        Me.txtPres.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.txtPres.Visible = False
        '
        'txtItak_NM
        '
        Me.txtItak_NM.AllowDrop = True
        Me.txtItak_NM.Font = New System.Drawing.Font("ＭＳ ゴシック", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.txtItak_NM.ImeMode = System.Windows.Forms.ImeMode.Hiragana
        Me.txtItak_NM.Location = New System.Drawing.Point(752, 340)
        Me.txtItak_NM.MaxLength = 20
        Me.txtItak_NM.Name = "txtItak_NM"
        Me.txtItak_NM.NnsCharMode = NnsTextBox.NnsTextBox.CHAR_MODE.全て
        Me.txtItak_NM.NnsDecimal = 0
        Me.txtItak_NM.NnsDefault = ""
        Me.txtItak_NM.NnsErrValue = False
        Me.txtItak_NM.NnsExitCheck = True
        Me.txtItak_NM.NnsFormat = ""
        Me.txtItak_NM.NnsMaxByte = 20
        Me.txtItak_NM.NnsMaxValue = New Decimal(New Integer() {9999, 0, 0, 0})
        Me.txtItak_NM.NnsMinValue = New Decimal(New Integer() {0, 0, 0, 0})
        Me.txtItak_NM.NnsMode = NnsTextBox.NnsTextBox.USE_MODE.名称用
        Me.txtItak_NM.NnsMsg = ""
        Me.txtItak_NM.NnsNextFocus = True
        Me.txtItak_NM.NnsOnlyChar = ""
        Me.txtItak_NM.NnsSelAll = True
        Me.txtItak_NM.Nnsﾏｲﾅｽ = False
        Me.txtItak_NM.ReadOnly = True
        Me.txtItak_NM.Size = New System.Drawing.Size(244, 22)
        Me.txtItak_NM.TabIndex = 0
        Me.txtItak_NM.TabStop = False
        Me.txtItak_NM.Tag = "3"
        Me.txtItak_NM.Visible = False
        '
        'lblItak
        '
        Me.lblItak.AutoEllipsis = True
        Me.lblItak.BackColor = System.Drawing.Color.Gainsboro
        Me.lblItak.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblItak.Font = New System.Drawing.Font("ＭＳ ゴシック", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblItak.Location = New System.Drawing.Point(512, 340)
        Me.lblItak.Name = "lblItak"
        Me.lblItak.Size = New System.Drawing.Size(180, 22)
        Me.lblItak.TabIndex = 53
        Me.lblItak.Text = "アクセント"
        Me.lblItak.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.lblItak.Visible = False
        '
        'txtItak
        '
        Me.txtItak.Anchor = System.Windows.Forms.AnchorStyles.Right
        Me.txtItak.Font = New System.Drawing.Font("ＭＳ ゴシック", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.txtItak.ImeMode = System.Windows.Forms.ImeMode.Disable
        Me.txtItak.Location = New System.Drawing.Point(700, 340)
        Me.txtItak.MaxLength = 3
        Me.txtItak.Name = "txtItak"
        Me.txtItak.NnsCharMode = NnsTextBox.NnsTextBox.CHAR_MODE.全て
        Me.txtItak.NnsDecimal = 0
        Me.txtItak.NnsDefault = ""
        Me.txtItak.NnsErrValue = False
        Me.txtItak.NnsExitCheck = False
        Me.txtItak.NnsFormat = ""
        Me.txtItak.NnsMaxByte = 3
        Me.txtItak.NnsMaxValue = New Decimal(New Integer() {999, 0, 0, 0})
        Me.txtItak.NnsMinValue = New Decimal(New Integer() {1, 0, 0, 0})
        Me.txtItak.NnsMode = NnsTextBox.NnsTextBox.USE_MODE.数字限定
        Me.txtItak.NnsMsg = "入力は 1-999です。"
        Me.txtItak.NnsNextFocus = True
        Me.txtItak.NnsOnlyChar = ""
        Me.txtItak.NnsSelAll = True
        Me.txtItak.Nnsﾏｲﾅｽ = False
        Me.txtItak.Size = New System.Drawing.Size(44, 22)
        Me.txtItak.TabIndex = 52
        Me.txtItak.Tag = "13"
        Me.txtItak.Text = " "
        Me.txtItak.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.txtItak.Visible = False
        '
        'mFrmSK1230
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 12.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.LightGray
        Me.ClientSize = New System.Drawing.Size(1013, 713)
        Me.ControlBox = False
        Me.Controls.Add(Me.txtItak_NM)
        Me.Controls.Add(Me.lblItak)
        Me.Controls.Add(Me.txtItak)
        Me.Controls.Add(Me.lblPres)
        Me.Controls.Add(Me.txtPres)
        Me.Controls.Add(Me.lblGenka)
        Me.Controls.Add(Me.txtGenka)
        Me.Controls.Add(Me.lblUkin)
        Me.Controls.Add(Me.txtUkin)
        Me.Controls.Add(Me.dgvSyohn)
        Me.Controls.Add(Me.txtLABELNO_NM)
        Me.Controls.Add(Me.lblLABELNO)
        Me.Controls.Add(Me.txtLABELNO)
        Me.Controls.Add(Me.lblNm)
        Me.Controls.Add(Me.txtNM)
        Me.Controls.Add(Me.txtKIKAKCD6_NM)
        Me.Controls.Add(Me.lblKIKAKCD6)
        Me.Controls.Add(Me.txtKIKAKCD6)
        Me.Controls.Add(Me.txtKIKAKCD5_NM)
        Me.Controls.Add(Me.lblKIKAKCD5)
        Me.Controls.Add(Me.txtKIKAKCD5)
        Me.Controls.Add(Me.txtKIKAKCD4_NM)
        Me.Controls.Add(Me.lblKIKAKCD4)
        Me.Controls.Add(Me.txtKIKAKCD4)
        Me.Controls.Add(Me.txtKIKAKCD3_NM)
        Me.Controls.Add(Me.lblKIKAKCD3)
        Me.Controls.Add(Me.txtKIKAKCD3)
        Me.Controls.Add(Me.txtKIKAKCD2_NM)
        Me.Controls.Add(Me.lblKIKAKCD2)
        Me.Controls.Add(Me.txtKIKAKCD2)
        Me.Controls.Add(Me.txtKIKAKCD1_NM)
        Me.Controls.Add(Me.lblKIKAKCD1)
        Me.Controls.Add(Me.txtKIKAKCD1)
        Me.Controls.Add(Me.txtHINKUBN_NM)
        Me.Controls.Add(Me.lblHINKUBN)
        Me.Controls.Add(Me.txtHINKUBN)
        Me.Controls.Add(Me.txtITEM_NM)
        Me.Controls.Add(Me.lblITEM)
        Me.Controls.Add(Me.txtITEM)
        Me.Controls.Add(Me.Panel1)
        Me.Controls.Add(Me.lbl処理区分)
        Me.Controls.Add(Me.CntHP)
        Me.Controls.Add(Me.lblMemo1)
        Me.Controls.Add(Me.txtKISETU_NM)
        Me.Controls.Add(Me.lblKISETU)
        Me.Controls.Add(Me.txtKISETU)
        Me.Controls.Add(Me.CntFP)
        Me.KeyPreview = True
        Me.Name = "mFrmSK1230"
        Me.SizeGripStyle = System.Windows.Forms.SizeGripStyle.Hide
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Tag = ""
        Me.Text = "MTメンテナンス"
        Me.Panel1.ResumeLayout(False)
        Me.Panel1.PerformLayout()
        CType(Me.dgvSyohn, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
End Class
