<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class mFrmTenpo_OUT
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
        Dim DataGridViewCellStyle13 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle21 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle7 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle3 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle4 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle5 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle6 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle14 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle15 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle1 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle2 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle8 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle9 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle10 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle11 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle12 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle16 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle17 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle18 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle19 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle20 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle22 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle23 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle24 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle25 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle26 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle27 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle28 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle29 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle30 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle31 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Me.lblTITLE = New System.Windows.Forms.Label()
        Me.pnlCd_Kana = New System.Windows.Forms.Panel()
        Me.rdbNm = New System.Windows.Forms.RadioButton()
        Me.rdbCd = New System.Windows.Forms.RadioButton()
        Me.pnlLik = New System.Windows.Forms.Panel()
        Me.rdbPart = New System.Windows.Forms.RadioButton()
        Me.rdbFront = New System.Windows.Forms.RadioButton()
        Me.NnsTxtSearch = New NnsTextBox.NnsTextBox()
        Me.pnlHead = New System.Windows.Forms.Panel()
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.lblinPnl1_1 = New System.Windows.Forms.Label()
        Me.txtinPnl1_F = New NnsTextBox.NnsTextBox()
        Me.lblinPnl1_T = New System.Windows.Forms.Label()
        Me.lblinPnl1_F = New System.Windows.Forms.Label()
        Me.lblinPnl1_mark = New System.Windows.Forms.Label()
        Me.txtinPnl1_T = New NnsTextBox.NnsTextBox()
        Me.cboinPnl1_F = New System.Windows.Forms.ComboBox()
        Me.cboinPnl1_T = New System.Windows.Forms.ComboBox()
        Me.dgvBody = New System.Windows.Forms.DataGridView()
        Me.CntFP = New cntFkeyPanel86.cntFkeyPanel86()
        Me.CD = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.NM = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.KANA = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.ZIPCD = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.ADDR1 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.ADDR2 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.TEL = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.FAX = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.GRUP = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.GYOUTAICD = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.BUKACD = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.URI_MEMSEKI = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.NSUU = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.NEXT_TANA_DATE = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.TANA_DATE = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.ZEN_TANA_DATE = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.FBANKCD = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.FBANK = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Fbankkana = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.FSTENCD = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.FSTEN = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.FSTENKANA = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.KKUBN = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.FKOZA = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.FNAME = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.FNAMEKANA = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Fcode = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.ZAIMUCD1 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.ZAIMUCD2 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.ZAIMUCD3 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.pnlCd_Kana.SuspendLayout()
        Me.pnlLik.SuspendLayout()
        Me.pnlHead.SuspendLayout()
        Me.Panel1.SuspendLayout()
        CType(Me.dgvBody, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'lblTITLE
        '
        Me.lblTITLE.BackColor = System.Drawing.Color.Blue
        Me.lblTITLE.Font = New System.Drawing.Font("ＭＳ Ｐゴシック", 15.75!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblTITLE.ForeColor = System.Drawing.Color.Yellow
        Me.lblTITLE.Location = New System.Drawing.Point(8, 4)
        Me.lblTITLE.Name = "lblTITLE"
        Me.lblTITLE.Size = New System.Drawing.Size(780, 28)
        Me.lblTITLE.TabIndex = 78
        Me.lblTITLE.Text = "検索"
        Me.lblTITLE.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'pnlCd_Kana
        '
        Me.pnlCd_Kana.Controls.Add(Me.rdbNm)
        Me.pnlCd_Kana.Controls.Add(Me.rdbCd)
        Me.pnlCd_Kana.Location = New System.Drawing.Point(4, 36)
        Me.pnlCd_Kana.Name = "pnlCd_Kana"
        Me.pnlCd_Kana.Size = New System.Drawing.Size(226, 25)
        Me.pnlCd_Kana.TabIndex = 2
        '
        'rdbNm
        '
        Me.rdbNm.AutoSize = True
        Me.rdbNm.Font = New System.Drawing.Font("ＭＳ Ｐゴシック", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.rdbNm.Location = New System.Drawing.Point(128, 4)
        Me.rdbNm.Name = "rdbNm"
        Me.rdbNm.Size = New System.Drawing.Size(85, 19)
        Me.rdbNm.TabIndex = 0
        Me.rdbNm.TabStop = True
        Me.rdbNm.Text = "名称検索"
        Me.rdbNm.UseVisualStyleBackColor = True
        '
        'rdbCd
        '
        Me.rdbCd.AutoSize = True
        Me.rdbCd.Font = New System.Drawing.Font("ＭＳ Ｐゴシック", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.rdbCd.Location = New System.Drawing.Point(4, 4)
        Me.rdbCd.Name = "rdbCd"
        Me.rdbCd.Size = New System.Drawing.Size(92, 19)
        Me.rdbCd.TabIndex = 2
        Me.rdbCd.TabStop = True
        Me.rdbCd.Text = "コード検索"
        Me.rdbCd.UseVisualStyleBackColor = True
        '
        'pnlLik
        '
        Me.pnlLik.Controls.Add(Me.rdbPart)
        Me.pnlLik.Controls.Add(Me.rdbFront)
        Me.pnlLik.Location = New System.Drawing.Point(4, 88)
        Me.pnlLik.Name = "pnlLik"
        Me.pnlLik.Size = New System.Drawing.Size(231, 25)
        Me.pnlLik.TabIndex = 3
        '
        'rdbPart
        '
        Me.rdbPart.AutoSize = True
        Me.rdbPart.Font = New System.Drawing.Font("ＭＳ Ｐゴシック", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.rdbPart.Location = New System.Drawing.Point(128, 4)
        Me.rdbPart.Name = "rdbPart"
        Me.rdbPart.Size = New System.Drawing.Size(85, 19)
        Me.rdbPart.TabIndex = 0
        Me.rdbPart.TabStop = True
        Me.rdbPart.Text = "部分一致"
        Me.rdbPart.UseVisualStyleBackColor = True
        '
        'rdbFront
        '
        Me.rdbFront.AutoSize = True
        Me.rdbFront.Font = New System.Drawing.Font("ＭＳ Ｐゴシック", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.rdbFront.Location = New System.Drawing.Point(3, 3)
        Me.rdbFront.Name = "rdbFront"
        Me.rdbFront.Size = New System.Drawing.Size(85, 19)
        Me.rdbFront.TabIndex = 0
        Me.rdbFront.TabStop = True
        Me.rdbFront.Text = "前方一致"
        Me.rdbFront.UseVisualStyleBackColor = True
        '
        'NnsTxtSearch
        '
        Me.NnsTxtSearch.Font = New System.Drawing.Font("ＭＳ Ｐゴシック", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.NnsTxtSearch.ImeMode = System.Windows.Forms.ImeMode.Disable
        Me.NnsTxtSearch.Location = New System.Drawing.Point(1, 64)
        Me.NnsTxtSearch.MaxLength = 20
        Me.NnsTxtSearch.Name = "NnsTxtSearch"
        Me.NnsTxtSearch.NnsCharMode = NnsTextBox.NnsTextBox.CHAR_MODE.FixString
        Me.NnsTxtSearch.NnsDecimal = 0
        Me.NnsTxtSearch.NnsDefault = ""
        Me.NnsTxtSearch.NnsErrValue = False
        Me.NnsTxtSearch.NnsExitCheck = True
        Me.NnsTxtSearch.NnsFormat = ""
        Me.NnsTxtSearch.NnsMaxByte = 32767
        Me.NnsTxtSearch.NnsMaxValue = New Decimal(New Integer() {99999999, 0, 0, 0})
        Me.NnsTxtSearch.NnsMinValue = New Decimal(New Integer() {0, 0, 0, 0})
        Me.NnsTxtSearch.NnsMode = NnsTextBox.NnsTextBox.USE_MODE.LEFT_MODE
        Me.NnsTxtSearch.NnsMsg = ""
        Me.NnsTxtSearch.NnsNextFocus = True
        Me.NnsTxtSearch.NnsOnlyChar = ""
        Me.NnsTxtSearch.NnsSelAll = True
        Me.NnsTxtSearch.Nnsﾏｲﾅｽ = False
        Me.NnsTxtSearch.Size = New System.Drawing.Size(289, 22)
        Me.NnsTxtSearch.TabIndex = 1
        '
        'pnlHead
        '
        Me.pnlHead.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.pnlHead.Controls.Add(Me.Panel1)
        Me.pnlHead.Controls.Add(Me.pnlCd_Kana)
        Me.pnlHead.Controls.Add(Me.NnsTxtSearch)
        Me.pnlHead.Controls.Add(Me.pnlLik)
        Me.pnlHead.Location = New System.Drawing.Point(4, 38)
        Me.pnlHead.Name = "pnlHead"
        Me.pnlHead.Size = New System.Drawing.Size(792, 120)
        Me.pnlHead.TabIndex = 94
        '
        'Panel1
        '
        Me.Panel1.Controls.Add(Me.lblinPnl1_1)
        Me.Panel1.Controls.Add(Me.txtinPnl1_F)
        Me.Panel1.Controls.Add(Me.lblinPnl1_T)
        Me.Panel1.Controls.Add(Me.lblinPnl1_F)
        Me.Panel1.Controls.Add(Me.lblinPnl1_mark)
        Me.Panel1.Controls.Add(Me.txtinPnl1_T)
        Me.Panel1.Controls.Add(Me.cboinPnl1_F)
        Me.Panel1.Controls.Add(Me.cboinPnl1_T)
        Me.Panel1.Location = New System.Drawing.Point(6, 9)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(774, 25)
        Me.Panel1.TabIndex = 99
        '
        'lblinPnl1_1
        '
        Me.lblinPnl1_1.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblinPnl1_1.Font = New System.Drawing.Font("MS UI Gothic", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblinPnl1_1.Location = New System.Drawing.Point(12, 2)
        Me.lblinPnl1_1.Name = "lblinPnl1_1"
        Me.lblinPnl1_1.Size = New System.Drawing.Size(92, 20)
        Me.lblinPnl1_1.TabIndex = 0
        Me.lblinPnl1_1.Text = "P1-1"
        Me.lblinPnl1_1.TextAlign = System.Drawing.ContentAlignment.BottomRight
        '
        'txtinPnl1_F
        '
        Me.txtinPnl1_F.Font = New System.Drawing.Font("MS UI Gothic", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.txtinPnl1_F.Location = New System.Drawing.Point(110, 2)
        Me.txtinPnl1_F.MaxLength = 13
        Me.txtinPnl1_F.Name = "txtinPnl1_F"
        Me.txtinPnl1_F.NnsCharMode = NnsTextBox.NnsTextBox.CHAR_MODE.FixString
        Me.txtinPnl1_F.NnsDecimal = 0
        Me.txtinPnl1_F.NnsDefault = ""
        Me.txtinPnl1_F.NnsErrValue = False
        Me.txtinPnl1_F.NnsExitCheck = True
        Me.txtinPnl1_F.NnsFormat = ""
        Me.txtinPnl1_F.NnsMaxByte = 13
        Me.txtinPnl1_F.NnsMaxValue = New Decimal(New Integer() {1316134911, 2328, 0, 0})
        Me.txtinPnl1_F.NnsMinValue = New Decimal(New Integer() {0, 0, 0, 0})
        Me.txtinPnl1_F.NnsMode = NnsTextBox.NnsTextBox.USE_MODE.NUM_MODE
        Me.txtinPnl1_F.NnsMsg = ""
        Me.txtinPnl1_F.NnsNextFocus = True
        Me.txtinPnl1_F.NnsOnlyChar = ""
        Me.txtinPnl1_F.NnsSelAll = True
        Me.txtinPnl1_F.Nnsﾏｲﾅｽ = False
        Me.txtinPnl1_F.Size = New System.Drawing.Size(112, 22)
        Me.txtinPnl1_F.TabIndex = 1
        Me.txtinPnl1_F.Text = "1234"
        Me.txtinPnl1_F.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'lblinPnl1_T
        '
        Me.lblinPnl1_T.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.lblinPnl1_T.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblinPnl1_T.Font = New System.Drawing.Font("MS UI Gothic", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblinPnl1_T.Location = New System.Drawing.Point(588, 4)
        Me.lblinPnl1_T.Name = "lblinPnl1_T"
        Me.lblinPnl1_T.Size = New System.Drawing.Size(180, 20)
        Me.lblinPnl1_T.TabIndex = 11
        Me.lblinPnl1_T.Text = "P1-3"
        Me.lblinPnl1_T.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblinPnl1_F
        '
        Me.lblinPnl1_F.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.lblinPnl1_F.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblinPnl1_F.Font = New System.Drawing.Font("MS UI Gothic", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblinPnl1_F.Location = New System.Drawing.Point(245, 4)
        Me.lblinPnl1_F.Name = "lblinPnl1_F"
        Me.lblinPnl1_F.Size = New System.Drawing.Size(179, 20)
        Me.lblinPnl1_F.TabIndex = 10
        Me.lblinPnl1_F.Text = "P1-2"
        Me.lblinPnl1_F.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblinPnl1_mark
        '
        Me.lblinPnl1_mark.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblinPnl1_mark.Font = New System.Drawing.Font("MS UI Gothic", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblinPnl1_mark.Location = New System.Drawing.Point(428, 4)
        Me.lblinPnl1_mark.Name = "lblinPnl1_mark"
        Me.lblinPnl1_mark.Size = New System.Drawing.Size(20, 20)
        Me.lblinPnl1_mark.TabIndex = 2
        Me.lblinPnl1_mark.Text = "～"
        Me.lblinPnl1_mark.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'txtinPnl1_T
        '
        Me.txtinPnl1_T.Font = New System.Drawing.Font("MS UI Gothic", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.txtinPnl1_T.Location = New System.Drawing.Point(450, 2)
        Me.txtinPnl1_T.MaxLength = 13
        Me.txtinPnl1_T.Name = "txtinPnl1_T"
        Me.txtinPnl1_T.NnsCharMode = NnsTextBox.NnsTextBox.CHAR_MODE.FixString
        Me.txtinPnl1_T.NnsDecimal = 0
        Me.txtinPnl1_T.NnsDefault = ""
        Me.txtinPnl1_T.NnsErrValue = False
        Me.txtinPnl1_T.NnsExitCheck = True
        Me.txtinPnl1_T.NnsFormat = ""
        Me.txtinPnl1_T.NnsMaxByte = 13
        Me.txtinPnl1_T.NnsMaxValue = New Decimal(New Integer() {1316134911, 2328, 0, 0})
        Me.txtinPnl1_T.NnsMinValue = New Decimal(New Integer() {0, 0, 0, 0})
        Me.txtinPnl1_T.NnsMode = NnsTextBox.NnsTextBox.USE_MODE.NUM_MODE
        Me.txtinPnl1_T.NnsMsg = ""
        Me.txtinPnl1_T.NnsNextFocus = True
        Me.txtinPnl1_T.NnsOnlyChar = ""
        Me.txtinPnl1_T.NnsSelAll = True
        Me.txtinPnl1_T.Nnsﾏｲﾅｽ = False
        Me.txtinPnl1_T.Size = New System.Drawing.Size(112, 22)
        Me.txtinPnl1_T.TabIndex = 2
        Me.txtinPnl1_T.Text = "1234"
        Me.txtinPnl1_T.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'cboinPnl1_F
        '
        Me.cboinPnl1_F.FormattingEnabled = True
        Me.cboinPnl1_F.Location = New System.Drawing.Point(223, 3)
        Me.cboinPnl1_F.Name = "cboinPnl1_F"
        Me.cboinPnl1_F.Size = New System.Drawing.Size(20, 20)
        Me.cboinPnl1_F.TabIndex = 11
        Me.cboinPnl1_F.TabStop = False
        '
        'cboinPnl1_T
        '
        Me.cboinPnl1_T.FormattingEnabled = True
        Me.cboinPnl1_T.Location = New System.Drawing.Point(564, 3)
        Me.cboinPnl1_T.Name = "cboinPnl1_T"
        Me.cboinPnl1_T.Size = New System.Drawing.Size(20, 20)
        Me.cboinPnl1_T.TabIndex = 12
        Me.cboinPnl1_T.TabStop = False
        '
        'dgvBody
        '
        Me.dgvBody.AllowUserToAddRows = False
        Me.dgvBody.AllowUserToDeleteRows = False
        Me.dgvBody.BackgroundColor = System.Drawing.Color.White
        DataGridViewCellStyle13.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle13.BackColor = System.Drawing.Color.FromArgb(CType(CType(128, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(255, Byte), Integer))
        DataGridViewCellStyle13.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        DataGridViewCellStyle13.ForeColor = System.Drawing.Color.White
        DataGridViewCellStyle13.SelectionBackColor = System.Drawing.Color.FromArgb(CType(CType(128, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(255, Byte), Integer))
        DataGridViewCellStyle13.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle13.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.dgvBody.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle13
        Me.dgvBody.ColumnHeadersHeight = 25
        Me.dgvBody.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.DisableResizing
        Me.dgvBody.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.CD, Me.NM, Me.KANA, Me.ZIPCD, Me.ADDR1, Me.ADDR2, Me.TEL, Me.FAX, Me.GRUP, Me.GYOUTAICD, Me.BUKACD, Me.URI_MEMSEKI, Me.NSUU, Me.NEXT_TANA_DATE, Me.TANA_DATE, Me.ZEN_TANA_DATE, Me.FBANKCD, Me.FBANK, Me.Fbankkana, Me.FSTENCD, Me.FSTEN, Me.FSTENKANA, Me.KKUBN, Me.FKOZA, Me.FNAME, Me.FNAMEKANA, Me.Fcode, Me.ZAIMUCD1, Me.ZAIMUCD2, Me.ZAIMUCD3})
        Me.dgvBody.Location = New System.Drawing.Point(4, 164)
        Me.dgvBody.MultiSelect = False
        Me.dgvBody.Name = "dgvBody"
        Me.dgvBody.ReadOnly = True
        DataGridViewCellStyle21.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle21.BackColor = System.Drawing.Color.FromArgb(CType(CType(128, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(255, Byte), Integer))
        DataGridViewCellStyle21.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        DataGridViewCellStyle21.ForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle21.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle21.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle21.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.dgvBody.RowHeadersDefaultCellStyle = DataGridViewCellStyle21
        Me.dgvBody.RowHeadersVisible = False
        Me.dgvBody.RowTemplate.Height = 21
        Me.dgvBody.Size = New System.Drawing.Size(788, 436)
        Me.dgvBody.TabIndex = 7
        '
        'CntFP
        '
        Me.CntFP.Location = New System.Drawing.Point(4, 604)
        Me.CntFP.Name = "CntFP"
        Me.CntFP.Size = New System.Drawing.Size(788, 92)
        Me.CntFP.TabIndex = 95
        '
        'CD
        '
        Me.CD.DataPropertyName = "CD"
        DataGridViewCellStyle7.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle7.Font = New System.Drawing.Font("ＭＳ Ｐゴシック", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        DataGridViewCellStyle7.NullValue = Nothing
        Me.CD.DefaultCellStyle = DataGridViewCellStyle7
        Me.CD.HeaderText = "店舗ｺｰﾄﾞ"
        Me.CD.Name = "CD"
        Me.CD.ReadOnly = True
        Me.CD.Resizable = System.Windows.Forms.DataGridViewTriState.[True]
        Me.CD.Width = 80
        '
        'NM
        '
        Me.NM.DataPropertyName = "NM"
        DataGridViewCellStyle3.Font = New System.Drawing.Font("ＭＳ Ｐゴシック", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.NM.DefaultCellStyle = DataGridViewCellStyle3
        Me.NM.HeaderText = "     店舗名（漢字）"
        Me.NM.Name = "NM"
        Me.NM.ReadOnly = True
        Me.NM.Width = 150
        '
        'KANA
        '
        Me.KANA.DataPropertyName = "KANA"
        DataGridViewCellStyle4.Font = New System.Drawing.Font("ＭＳ Ｐゴシック", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.KANA.DefaultCellStyle = DataGridViewCellStyle4
        Me.KANA.HeaderText = "     店舗名（カナ）"
        Me.KANA.Name = "KANA"
        Me.KANA.ReadOnly = True
        Me.KANA.Width = 150
        '
        'ZIPCD
        '
        Me.ZIPCD.DataPropertyName = "ZIPCD"
        DataGridViewCellStyle5.Font = New System.Drawing.Font("ＭＳ Ｐゴシック", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.ZIPCD.DefaultCellStyle = DataGridViewCellStyle5
        Me.ZIPCD.HeaderText = "郵便番号"
        Me.ZIPCD.Name = "ZIPCD"
        Me.ZIPCD.ReadOnly = True
        Me.ZIPCD.Width = 80
        '
        'ADDR1
        '
        Me.ADDR1.DataPropertyName = "ADDR1"
        DataGridViewCellStyle6.Font = New System.Drawing.Font("ＭＳ Ｐゴシック", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.ADDR1.DefaultCellStyle = DataGridViewCellStyle6
        Me.ADDR1.HeaderText = "     住  所  １"
        Me.ADDR1.Name = "ADDR1"
        Me.ADDR1.ReadOnly = True
        Me.ADDR1.Width = 150
        '
        'ADDR2
        '
        Me.ADDR2.DataPropertyName = "ADDR2"
        DataGridViewCellStyle14.Font = New System.Drawing.Font("ＭＳ Ｐゴシック", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.ADDR2.DefaultCellStyle = DataGridViewCellStyle14
        Me.ADDR2.HeaderText = "     住  所  ２"
        Me.ADDR2.Name = "ADDR2"
        Me.ADDR2.ReadOnly = True
        Me.ADDR2.Width = 150
        '
        'TEL
        '
        Me.TEL.DataPropertyName = "TEL"
        DataGridViewCellStyle15.Font = New System.Drawing.Font("ＭＳ Ｐゴシック", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.TEL.DefaultCellStyle = DataGridViewCellStyle15
        Me.TEL.HeaderText = "  電話番号"
        Me.TEL.Name = "TEL"
        Me.TEL.ReadOnly = True
        '
        'FAX
        '
        Me.FAX.DataPropertyName = "FAX"
        DataGridViewCellStyle1.Font = New System.Drawing.Font("ＭＳ Ｐゴシック", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.FAX.DefaultCellStyle = DataGridViewCellStyle1
        Me.FAX.HeaderText = "  ＦＡＸ"
        Me.FAX.Name = "FAX"
        Me.FAX.ReadOnly = True
        '
        'GRUP
        '
        Me.GRUP.DataPropertyName = "GRUP"
        DataGridViewCellStyle2.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle2.Font = New System.Drawing.Font("ＭＳ Ｐゴシック", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.GRUP.DefaultCellStyle = DataGridViewCellStyle2
        Me.GRUP.HeaderText = "店舗グループ"
        Me.GRUP.Name = "GRUP"
        Me.GRUP.ReadOnly = True
        '
        'GYOUTAICD
        '
        Me.GYOUTAICD.DataPropertyName = "GYOUTAICD"
        DataGridViewCellStyle8.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle8.Font = New System.Drawing.Font("ＭＳ Ｐゴシック", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.GYOUTAICD.DefaultCellStyle = DataGridViewCellStyle8
        Me.GYOUTAICD.HeaderText = "業態ｺｰﾄﾞ"
        Me.GYOUTAICD.Name = "GYOUTAICD"
        Me.GYOUTAICD.ReadOnly = True
        Me.GYOUTAICD.Width = 80
        '
        'BUKACD
        '
        Me.BUKACD.DataPropertyName = "BUKACD"
        DataGridViewCellStyle9.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle9.Font = New System.Drawing.Font("ＭＳ Ｐゴシック", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.BUKACD.DefaultCellStyle = DataGridViewCellStyle9
        Me.BUKACD.HeaderText = "部課ｺｰﾄﾞ"
        Me.BUKACD.Name = "BUKACD"
        Me.BUKACD.ReadOnly = True
        Me.BUKACD.Width = 80
        '
        'URI_MEMSEKI
        '
        Me.URI_MEMSEKI.DataPropertyName = "URI_MEMSEKI"
        DataGridViewCellStyle10.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle10.Font = New System.Drawing.Font("ＭＳ Ｐゴシック", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        DataGridViewCellStyle10.Format = "###0.00"
        Me.URI_MEMSEKI.DefaultCellStyle = DataGridViewCellStyle10
        Me.URI_MEMSEKI.HeaderText = "売場面積"
        Me.URI_MEMSEKI.Name = "URI_MEMSEKI"
        Me.URI_MEMSEKI.ReadOnly = True
        Me.URI_MEMSEKI.Width = 80
        '
        'NSUU
        '
        Me.NSUU.DataPropertyName = "NSUU"
        DataGridViewCellStyle11.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle11.Font = New System.Drawing.Font("ＭＳ Ｐゴシック", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.NSUU.DefaultCellStyle = DataGridViewCellStyle11
        Me.NSUU.HeaderText = "従業員数"
        Me.NSUU.Name = "NSUU"
        Me.NSUU.ReadOnly = True
        Me.NSUU.Width = 80
        '
        'NEXT_TANA_DATE
        '
        Me.NEXT_TANA_DATE.DataPropertyName = "NEXT_TANA_DATE"
        DataGridViewCellStyle12.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle12.Font = New System.Drawing.Font("ＭＳ Ｐゴシック", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        DataGridViewCellStyle12.Format = "0000/00/00"
        Me.NEXT_TANA_DATE.DefaultCellStyle = DataGridViewCellStyle12
        Me.NEXT_TANA_DATE.HeaderText = "次回棚卸日"
        Me.NEXT_TANA_DATE.Name = "NEXT_TANA_DATE"
        Me.NEXT_TANA_DATE.ReadOnly = True
        '
        'TANA_DATE
        '
        Me.TANA_DATE.DataPropertyName = "TANA_DATE"
        DataGridViewCellStyle16.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle16.Font = New System.Drawing.Font("ＭＳ Ｐゴシック", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        DataGridViewCellStyle16.Format = "0000/00/00"
        Me.TANA_DATE.DefaultCellStyle = DataGridViewCellStyle16
        Me.TANA_DATE.HeaderText = "今回棚卸日"
        Me.TANA_DATE.Name = "TANA_DATE"
        Me.TANA_DATE.ReadOnly = True
        '
        'ZEN_TANA_DATE
        '
        Me.ZEN_TANA_DATE.DataPropertyName = "ZEN_TANA_DATE"
        DataGridViewCellStyle17.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle17.Font = New System.Drawing.Font("ＭＳ Ｐゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        DataGridViewCellStyle17.Format = "0000/00/00"
        Me.ZEN_TANA_DATE.DefaultCellStyle = DataGridViewCellStyle17
        Me.ZEN_TANA_DATE.HeaderText = "前回棚卸日"
        Me.ZEN_TANA_DATE.Name = "ZEN_TANA_DATE"
        Me.ZEN_TANA_DATE.ReadOnly = True
        '
        'FBANKCD
        '
        Me.FBANKCD.DataPropertyName = "FBANKCD"
        DataGridViewCellStyle18.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        Me.FBANKCD.DefaultCellStyle = DataGridViewCellStyle18
        Me.FBANKCD.HeaderText = "振込銀行番号"
        Me.FBANKCD.Name = "FBANKCD"
        Me.FBANKCD.ReadOnly = True
        Me.FBANKCD.Width = 90
        '
        'FBANK
        '
        Me.FBANK.DataPropertyName = "FBANK"
        DataGridViewCellStyle19.Font = New System.Drawing.Font("ＭＳ Ｐゴシック", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.FBANK.DefaultCellStyle = DataGridViewCellStyle19
        Me.FBANK.HeaderText = "振込銀行名称"
        Me.FBANK.Name = "FBANK"
        Me.FBANK.ReadOnly = True
        '
        'Fbankkana
        '
        Me.Fbankkana.DataPropertyName = "FBANKKANA"
        DataGridViewCellStyle20.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        Me.Fbankkana.DefaultCellStyle = DataGridViewCellStyle20
        Me.Fbankkana.HeaderText = "振込銀行カナ"
        Me.Fbankkana.Name = "FBANKKANA"
        Me.Fbankkana.ReadOnly = True
        '
        'FSTENCD
        '
        Me.FSTENCD.DataPropertyName = "FSTENCD"
        DataGridViewCellStyle22.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        Me.FSTENCD.DefaultCellStyle = DataGridViewCellStyle22
        Me.FSTENCD.HeaderText = "振込支店番号"
        Me.FSTENCD.Name = "FSTENCD"
        Me.FSTENCD.ReadOnly = True
        Me.FSTENCD.Width = 90
        '
        'FSTEN
        '
        Me.FSTEN.DataPropertyName = "FSTEN"
        DataGridViewCellStyle23.Font = New System.Drawing.Font("ＭＳ Ｐゴシック", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.FSTEN.DefaultCellStyle = DataGridViewCellStyle23
        Me.FSTEN.HeaderText = "振込支店名称"
        Me.FSTEN.Name = "FSTEN"
        Me.FSTEN.ReadOnly = True
        '
        'FSTENKANA
        '
        Me.FSTENKANA.DataPropertyName = "FSTENKANA"
        DataGridViewCellStyle24.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        Me.FSTENKANA.DefaultCellStyle = DataGridViewCellStyle24
        Me.FSTENKANA.HeaderText = "振込支店カナ"
        Me.FSTENKANA.Name = "FSTENKANA"
        Me.FSTENKANA.ReadOnly = True
        '
        'KKUBN
        '
        Me.KKUBN.DataPropertyName = "KKUBN"
        DataGridViewCellStyle25.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle25.Font = New System.Drawing.Font("ＭＳ Ｐゴシック", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.KKUBN.DefaultCellStyle = DataGridViewCellStyle25
        Me.KKUBN.HeaderText = "口座種別"
        Me.KKUBN.Name = "KKUBN"
        Me.KKUBN.ReadOnly = True
        Me.KKUBN.Width = 70
        '
        'FKOZA
        '
        Me.FKOZA.DataPropertyName = "FKOZA"
        DataGridViewCellStyle26.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle26.Font = New System.Drawing.Font("ＭＳ Ｐゴシック", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.FKOZA.DefaultCellStyle = DataGridViewCellStyle26
        Me.FKOZA.HeaderText = "口座番号"
        Me.FKOZA.Name = "FKOZA"
        Me.FKOZA.ReadOnly = True
        Me.FKOZA.Width = 80
        '
        'FNAME
        '
        Me.FNAME.DataPropertyName = "FNAME"
        DataGridViewCellStyle27.Font = New System.Drawing.Font("ＭＳ Ｐゴシック", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.FNAME.DefaultCellStyle = DataGridViewCellStyle27
        Me.FNAME.HeaderText = "口座名称"
        Me.FNAME.Name = "FNAME"
        Me.FNAME.ReadOnly = True
        Me.FNAME.Width = 150
        '
        'FNAMEKANA
        '
        Me.FNAMEKANA.DataPropertyName = "Fnamekana"
        DataGridViewCellStyle28.Alignment = System.Windows.Forms.DataGridViewContentAlignment.BottomLeft
        Me.FNAMEKANA.DefaultCellStyle = DataGridViewCellStyle28
        Me.FNAMEKANA.HeaderText = "口座名称カナ"
        Me.FNAMEKANA.Name = "FNAMEKANA"
        Me.FNAMEKANA.ReadOnly = True
        '
        'Fcode
        '
        Me.Fcode.DataPropertyName = "Fcode"
        Me.Fcode.HeaderText = "口座コード"
        Me.Fcode.Name = "FCODE"
        Me.Fcode.ReadOnly = True
        '
        'ZAIMUCD1
        '
        Me.ZAIMUCD1.DataPropertyName = "ZAIMU_CD1"
        DataGridViewCellStyle29.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        Me.ZAIMUCD1.DefaultCellStyle = DataGridViewCellStyle29
        Me.ZAIMUCD1.HeaderText = "固定摘要ク"
        Me.ZAIMUCD1.Name = "ZAIMUCD1"
        Me.ZAIMUCD1.ReadOnly = True
        '
        'ZAIMUCD2
        '
        Me.ZAIMUCD2.DataPropertyName = "ZAIMU_CD2"
        DataGridViewCellStyle30.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        Me.ZAIMUCD2.DefaultCellStyle = DataGridViewCellStyle30
        Me.ZAIMUCD2.HeaderText = "固定摘要他"
        Me.ZAIMUCD2.Name = "ZAIMUCD2"
        Me.ZAIMUCD2.ReadOnly = True
        '
        'ZAIMUCD3
        '
        Me.ZAIMUCD3.DataPropertyName = "ZAIMU_CD3"
        DataGridViewCellStyle31.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        Me.ZAIMUCD3.DefaultCellStyle = DataGridViewCellStyle31
        Me.ZAIMUCD3.HeaderText = "補助"
        Me.ZAIMUCD3.Name = "ZAIMUCD3"
        Me.ZAIMUCD3.ReadOnly = True
        '
        'mFrmTenpo_OUT
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 12.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(797, 700)
        Me.ControlBox = False
        Me.Controls.Add(Me.CntFP)
        Me.Controls.Add(Me.dgvBody)
        Me.Controls.Add(Me.pnlHead)
        Me.Controls.Add(Me.lblTITLE)
        Me.Name = "mFrmTenpo_OUT"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = " "
        Me.pnlCd_Kana.ResumeLayout(False)
        Me.pnlCd_Kana.PerformLayout()
        Me.pnlLik.ResumeLayout(False)
        Me.pnlLik.PerformLayout()
        Me.pnlHead.ResumeLayout(False)
        Me.pnlHead.PerformLayout()
        Me.Panel1.ResumeLayout(False)
        Me.Panel1.PerformLayout()
        CType(Me.dgvBody, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents lblTITLE As System.Windows.Forms.Label
    Friend WithEvents pnlCd_Kana As System.Windows.Forms.Panel
    Friend WithEvents rdbNm As System.Windows.Forms.RadioButton
    Friend WithEvents rdbCd As System.Windows.Forms.RadioButton
    Friend WithEvents pnlLik As System.Windows.Forms.Panel
    Friend WithEvents rdbPart As System.Windows.Forms.RadioButton
    Friend WithEvents rdbFront As System.Windows.Forms.RadioButton
    Friend WithEvents NnsTxtSearch As NnsTextBox.NnsTextBox
    Friend WithEvents pnlHead As System.Windows.Forms.Panel
    Friend WithEvents dgvBody As System.Windows.Forms.DataGridView
    Friend WithEvents CntFP As cntFkeyPanel86.cntFkeyPanel86
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents lblinPnl1_1 As System.Windows.Forms.Label
    Friend WithEvents txtinPnl1_F As NnsTextBox.NnsTextBox
    Friend WithEvents lblinPnl1_T As System.Windows.Forms.Label
    Friend WithEvents lblinPnl1_F As System.Windows.Forms.Label
    Friend WithEvents lblinPnl1_mark As System.Windows.Forms.Label
    Friend WithEvents txtinPnl1_T As NnsTextBox.NnsTextBox
    Friend WithEvents cboinPnl1_F As System.Windows.Forms.ComboBox
    Friend WithEvents cboinPnl1_T As System.Windows.Forms.ComboBox
    Friend WithEvents CD As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents NM As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents KANA As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents ZIPCD As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents ADDR1 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents ADDR2 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents TEL As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents FAX As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents GRUP As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents GYOUTAICD As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents BUKACD As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents URI_MEMSEKI As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents NSUU As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents NEXT_TANA_DATE As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents TANA_DATE As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents ZEN_TANA_DATE As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents FBANKCD As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents FBANK As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Fbankkana As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents FSTENCD As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents FSTEN As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents FSTENKANA As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents KKUBN As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents FKOZA As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents FNAME As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents FNAMEKANA As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Fcode As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents ZAIMUCD1 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents ZAIMUCD2 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents ZAIMUCD3 As System.Windows.Forms.DataGridViewTextBoxColumn
End Class
