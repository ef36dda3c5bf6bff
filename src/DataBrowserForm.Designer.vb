Partial Public NotInheritable Class DataBrowserForm
    Inherits System.Windows.Forms.Form

    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponent()
        Dim DataGridViewCellStyle1 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle2 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle3 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle4 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle5 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle6 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle7 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle8 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle9 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle10 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle11 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle12 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle13 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle14 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle15 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle16 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle17 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle18 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle19 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle20 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle21 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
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
        Dim DataGridViewCellStyle32 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle33 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle34 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle35 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle36 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle37 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle38 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle39 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle40 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle41 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle42 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle43 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle44 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle45 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle46 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle47 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle48 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle49 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle50 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle51 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle52 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle53 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle54 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle55 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle56 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle57 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle58 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle59 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle60 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle61 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim ComponentResourceManager As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(DataBrowserForm))
        Me.tlpManage = New System.Windows.Forms.TableLayoutPanel()
        Me.btnGoToSearch = New System.Windows.Forms.Button()
        Me.btnGoToImport = New System.Windows.Forms.Button()
        Me.lblYearMonth = New System.Windows.Forms.Label()
        Me.pnlList = New System.Windows.Forms.Panel()
        Me.dtpYearMonth = New System.Windows.Forms.DateTimePicker()
        Me.lblTitle = New System.Windows.Forms.Label()
        Me.btnReload = New System.Windows.Forms.Button()
        Me.tbcList = New System.Windows.Forms.TabControl()
        Me.tpgTani = New System.Windows.Forms.TabPage()
        Me.dgvTani = New System.Windows.Forms.DataGridView()
        Me.tpgMaker = New System.Windows.Forms.TabPage()
        Me.dgvMaker = New System.Windows.Forms.DataGridView()
        Me.tpgHinshu = New System.Windows.Forms.TabPage()
        Me.dgvHinshu = New System.Windows.Forms.DataGridView()
        Me.tpgShikibetsu = New System.Windows.Forms.TabPage()
        Me.dgvShikibetsu = New System.Windows.Forms.DataGridView()
        Me.tpgKomoku = New System.Windows.Forms.TabPage()
        Me.dgvKomoku = New System.Windows.Forms.DataGridView()
        Me.tpgTaishoshamei = New System.Windows.Forms.TabPage()
        Me.dgvTaishoshamei = New System.Windows.Forms.DataGridView()
        Me.tpgTaishoshakubun = New System.Windows.Forms.TabPage()
        Me.dgvTaishoshakubun = New System.Windows.Forms.DataGridView()
        Me.tpgChikunumb = New System.Windows.Forms.TabPage()
        Me.dgvChikunumb = New System.Windows.Forms.DataGridView()
        Me.tpgShishagetsu = New System.Windows.Forms.TabPage()
        Me.dgvShishagetsu = New System.Windows.Forms.DataGridView()
        Me.tpgShokubutsu = New System.Windows.Forms.TabPage()
        Me.dgvShokubutsu = New System.Windows.Forms.DataGridView()
        Me.tpgKanri = New System.Windows.Forms.TabPage()
        Me.dgvKanri = New System.Windows.Forms.DataGridView()
        Me.tpgLotno = New System.Windows.Forms.TabPage()
        Me.dgvLotno = New System.Windows.Forms.DataGridView()
        Me.tpgGenryoshubetsu = New System.Windows.Forms.TabPage()
        Me.Grid01 = New System.Windows.Forms.DataGridView()
        Me.tpgKankatsu = New System.Windows.Forms.TabPage()
        Me.Grid02 = New System.Windows.Forms.DataGridView()
        Me.tpgNebari = New System.Windows.Forms.TabPage()
        Me.Grid03 = New System.Windows.Forms.DataGridView()
        Me.tpgNoshu1 = New System.Windows.Forms.TabPage()
        Me.Grid04 = New System.Windows.Forms.DataGridView()
        Me.tpgNoshu2 = New System.Windows.Forms.TabPage()
        Me.Grid05 = New System.Windows.Forms.DataGridView()
        Me.tpgNoshu3 = New System.Windows.Forms.TabPage()
        Me.Grid06 = New System.Windows.Forms.DataGridView()
        Me.tpgNoshu4 = New System.Windows.Forms.TabPage()
        Me.Grid07 = New System.Windows.Forms.DataGridView()
        Me.tpgZairyo = New System.Windows.Forms.TabPage()
        Me.Grid08 = New System.Windows.Forms.DataGridView()
        Me.tpgUnit = New System.Windows.Forms.TabPage()
        Me.Grid09 = New System.Windows.Forms.DataGridView()
        Me.tpgZaiko = New System.Windows.Forms.TabPage()
        Me.Grid10 = New System.Windows.Forms.DataGridView()
        Me.tpgKen = New System.Windows.Forms.TabPage()
        Me.Grid11 = New System.Windows.Forms.DataGridView()
        Me.tpgShi = New System.Windows.Forms.TabPage()
        Me.Grid12 = New System.Windows.Forms.DataGridView()
        Me.tpgJusho1 = New System.Windows.Forms.TabPage()
        Me.Grid13 = New System.Windows.Forms.DataGridView()
        Me.tpgJusho2 = New System.Windows.Forms.TabPage()
        Me.Grid14 = New System.Windows.Forms.DataGridView()
        Me.tpgJyunin = New System.Windows.Forms.TabPage()
        Me.Grid15 = New System.Windows.Forms.DataGridView()
        Me.tpgHoshasen = New System.Windows.Forms.TabPage()
        Me.Grid16 = New System.Windows.Forms.DataGridView()
        Me.tpgKagakushishitsu = New System.Windows.Forms.TabPage()
        Me.Grid17 = New System.Windows.Forms.DataGridView()
        Me.tpgMitsudo = New System.Windows.Forms.TabPage()
        Me.Grid18 = New System.Windows.Forms.DataGridView()
        Me.tpgInchiki = New System.Windows.Forms.TabPage()
        Me.Grid19 = New System.Windows.Forms.DataGridView()
        Me.tpgBatch = New System.Windows.Forms.TabPage()
        Me.Grid20 = New System.Windows.Forms.DataGridView()
        Me.tpgMachi = New System.Windows.Forms.TabPage()
        Me.Grid21 = New System.Windows.Forms.DataGridView()
        Me.tpgKagakubutsu = New System.Windows.Forms.TabPage()
        Me.Grid22 = New System.Windows.Forms.DataGridView()
        Me.tpgKachishiki = New System.Windows.Forms.TabPage()
        Me.Grid23 = New System.Windows.Forms.DataGridView()
        Me.tpgKani = New System.Windows.Forms.TabPage()
        Me.Grid24 = New System.Windows.Forms.DataGridView()
        Me.tpgFunmatsughata = New System.Windows.Forms.TabPage()
        Me.Grid25 = New System.Windows.Forms.DataGridView()
        Me.tpgKongo = New System.Windows.Forms.TabPage()
        Me.Grid26 = New System.Windows.Forms.DataGridView()
        Me.tpgRyushi = New System.Windows.Forms.TabPage()
        Me.Grid27 = New System.Windows.Forms.DataGridView()
        Me.tpgTaisho = New System.Windows.Forms.TabPage()
        Me.Grid28 = New System.Windows.Forms.DataGridView()
        Me.tpgTsushabunrui = New System.Windows.Forms.TabPage()
        Me.Grid29 = New System.Windows.Forms.DataGridView()
        Me.tpgUsage = New System.Windows.Forms.TabPage()
        Me.Grid30 = New System.Windows.Forms.DataGridView()
        Me.tpgKikaku = New System.Windows.Forms.TabPage()
        Me.Grid31 = New System.Windows.Forms.DataGridView()
        Me.tpgIri = New System.Windows.Forms.TabPage()
        Me.Grid32 = New System.Windows.Forms.DataGridView()
        Me.tpgZaikokisetsu = New System.Windows.Forms.TabPage()
        Me.Grid33 = New System.Windows.Forms.DataGridView()
        Me.tpgYusen = New System.Windows.Forms.TabPage()
        Me.Grid34 = New System.Windows.Forms.DataGridView()
        Me.tpgHinkoku = New System.Windows.Forms.TabPage()
        Me.Grid35 = New System.Windows.Forms.DataGridView()
        Me.tpgOekiminot = New System.Windows.Forms.TabPage()
        Me.Grid36 = New System.Windows.Forms.DataGridView()
        Me.tpgKoujo = New System.Windows.Forms.TabPage()
        Me.Grid37 = New System.Windows.Forms.DataGridView()
        Me.tpgSyokuchuHinbetsu = New System.Windows.Forms.TabPage()
        Me.Grid38 = New System.Windows.Forms.DataGridView()
        Me.tpgSyokuchuHinmei1 = New System.Windows.Forms.TabPage()
        Me.Grid39 = New System.Windows.Forms.DataGridView()
        Me.tpgSyokuchuHinmei2 = New System.Windows.Forms.TabPage()
        Me.Grid40 = New System.Windows.Forms.DataGridView()
        Me.tpgSyokuchuHinmei3 = New System.Windows.Forms.TabPage()
        Me.Grid41 = New System.Windows.Forms.DataGridView()
        Me.tpgSyokuchuKanribango = New System.Windows.Forms.TabPage()
        Me.Grid42 = New System.Windows.Forms.DataGridView()
        Me.tpgSyokuchuTaniyunyurya = New System.Windows.Forms.TabPage()
        Me.Grid43 = New System.Windows.Forms.DataGridView()
        Me.tpgChanen = New System.Windows.Forms.TabPage()
        Me.Grid44 = New System.Windows.Forms.DataGridView()
        Me.tpgE0 = New System.Windows.Forms.TabPage()
        Me.Grid45 = New System.Windows.Forms.DataGridView()
        Me.tpgE1 = New System.Windows.Forms.TabPage()
        Me.Grid46 = New System.Windows.Forms.DataGridView()
        Me.TabPage59 = New System.Windows.Forms.TabPage()
        Me.Grid47 = New System.Windows.Forms.DataGridView()
        Me.TabPage60 = New System.Windows.Forms.TabPage()
        Me.Grid48 = New System.Windows.Forms.DataGridView()
        Me.TabPage61 = New System.Windows.Forms.TabPage()
        Me.Grid49 = New System.Windows.Forms.DataGridView()
        Me.CaptionLabel = New System.Windows.Forms.Label()
        Me.tlpManage.SuspendLayout()
        Me.pnlList.SuspendLayout()
        Me.tbcList.SuspendLayout()
        Me.tpgTani.SuspendLayout()
        CType(Me.dgvTani, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.tpgMaker.SuspendLayout()
        CType(Me.dgvMaker, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.tpgHinshu.SuspendLayout()
        CType(Me.dgvHinshu, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.tpgShikibetsu.SuspendLayout()
        CType(Me.dgvShikibetsu, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.tpgKomoku.SuspendLayout()
        CType(Me.dgvKomoku, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.tpgTaishoshamei.SuspendLayout()
        CType(Me.dgvTaishoshamei, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.tpgTaishoshakubun.SuspendLayout()
        CType(Me.dgvTaishoshakubun, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.tpgChikunumb.SuspendLayout()
        CType(Me.dgvChikunumb, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.tpgShishagetsu.SuspendLayout()
        CType(Me.dgvShishagetsu, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.tpgShokubutsu.SuspendLayout()
        CType(Me.dgvShokubutsu, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.tpgKanri.SuspendLayout()
        CType(Me.dgvKanri, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.tpgLotno.SuspendLayout()
        CType(Me.dgvLotno, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.tpgGenryoshubetsu.SuspendLayout()
        CType(Me.Grid01, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.tpgKankatsu.SuspendLayout()
        CType(Me.Grid02, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.tpgNebari.SuspendLayout()
        CType(Me.Grid03, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.tpgNoshu1.SuspendLayout()
        CType(Me.Grid04, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.tpgNoshu2.SuspendLayout()
        CType(Me.Grid05, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.tpgNoshu3.SuspendLayout()
        CType(Me.Grid06, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.tpgNoshu4.SuspendLayout()
        CType(Me.Grid07, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.tpgZairyo.SuspendLayout()
        CType(Me.Grid08, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.tpgUnit.SuspendLayout()
        CType(Me.Grid09, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.tpgZaiko.SuspendLayout()
        CType(Me.Grid10, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.tpgKen.SuspendLayout()
        CType(Me.Grid11, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.tpgShi.SuspendLayout()
        CType(Me.Grid12, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.tpgJusho1.SuspendLayout()
        CType(Me.Grid13, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.tpgJusho2.SuspendLayout()
        CType(Me.Grid14, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.tpgJyunin.SuspendLayout()
        CType(Me.Grid15, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.tpgHoshasen.SuspendLayout()
        CType(Me.Grid16, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.tpgKagakushishitsu.SuspendLayout()
        CType(Me.Grid17, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.tpgMitsudo.SuspendLayout()
        CType(Me.Grid18, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.tpgInchiki.SuspendLayout()
        CType(Me.Grid19, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.tpgBatch.SuspendLayout()
        CType(Me.Grid20, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.tpgMachi.SuspendLayout()
        CType(Me.Grid21, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.tpgKagakubutsu.SuspendLayout()
        CType(Me.Grid22, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.tpgKachishiki.SuspendLayout()
        CType(Me.Grid23, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.tpgKani.SuspendLayout()
        CType(Me.Grid24, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.tpgFunmatsughata.SuspendLayout()
        CType(Me.Grid25, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.tpgKongo.SuspendLayout()
        CType(Me.Grid26, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.tpgRyushi.SuspendLayout()
        CType(Me.Grid27, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.tpgTaisho.SuspendLayout()
        CType(Me.Grid28, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.tpgTsushabunrui.SuspendLayout()
        CType(Me.Grid29, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.tpgUsage.SuspendLayout()
        CType(Me.Grid30, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.tpgKikaku.SuspendLayout()
        CType(Me.Grid31, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.tpgIri.SuspendLayout()
        CType(Me.Grid32, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.tpgZaikokisetsu.SuspendLayout()
        CType(Me.Grid33, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.tpgYusen.SuspendLayout()
        CType(Me.Grid34, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.tpgHinkoku.SuspendLayout()
        CType(Me.Grid35, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.tpgOekiminot.SuspendLayout()
        CType(Me.Grid36, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.tpgKoujo.SuspendLayout()
        CType(Me.Grid37, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.tpgSyokuchuHinbetsu.SuspendLayout()
        CType(Me.Grid38, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.tpgSyokuchuHinmei1.SuspendLayout()
        CType(Me.Grid39, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.tpgSyokuchuHinmei2.SuspendLayout()
        CType(Me.Grid40, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.tpgSyokuchuHinmei3.SuspendLayout()
        CType(Me.Grid41, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.tpgSyokuchuKanribango.SuspendLayout()
        CType(Me.Grid42, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.tpgSyokuchuTaniyunyurya.SuspendLayout()
        CType(Me.Grid43, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.tpgChanen.SuspendLayout()
        CType(Me.Grid44, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.tpgE0.SuspendLayout()
        CType(Me.Grid45, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.tpgE1.SuspendLayout()
        CType(Me.Grid46, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TabPage59.SuspendLayout()
        CType(Me.Grid47, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TabPage60.SuspendLayout()
        CType(Me.Grid48, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TabPage61.SuspendLayout()
        CType(Me.Grid49, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'tlpManage
        '
        Me.tlpManage.ColumnCount = 3
        Me.tlpManage.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 33.33332!))
        Me.tlpManage.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 33.33334!))
        Me.tlpManage.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 33.33334!))
        Me.tlpManage.Controls.Add(Me.btnGoToSearch, 2, 2)
        Me.tlpManage.Controls.Add(Me.btnGoToImport, 1, 2)
        Me.tlpManage.Controls.Add(Me.lblYearMonth, 0, 0)
        Me.tlpManage.Controls.Add(Me.pnlList, 0, 1)
        Me.tlpManage.Controls.Add(Me.btnReload, 0, 2)
        Me.tlpManage.Controls.Add(Me.tbcList, 0, 3)
        Me.tlpManage.Controls.Add(Me.CaptionLabel, 1, 4)
        Me.tlpManage.Dock = System.Windows.Forms.DockStyle.Fill
        Me.tlpManage.Location = New System.Drawing.Point(0, 0)
        Me.tlpManage.Name = "tlpManage"
        Me.tlpManage.RowCount = 5
        Me.tlpManage.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 7.757167!))
        Me.tlpManage.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 6.576728!))
        Me.tlpManage.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 5.564924!))
        Me.tlpManage.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 80.10118!))
        Me.tlpManage.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 20.0!))
        Me.tlpManage.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 20.0!))
        Me.tlpManage.Size = New System.Drawing.Size(800, 593)
        Me.tlpManage.TabIndex = 0
        '
        'btnGoToSearch
        '
        Me.btnGoToSearch.Dock = System.Windows.Forms.DockStyle.Fill
        Me.btnGoToSearch.Font = New System.Drawing.Font("Meiryo UI", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.btnGoToSearch.Location = New System.Drawing.Point(562, 84)
        Me.btnGoToSearch.Margin = New System.Windows.Forms.Padding(30, 3, 30, 3)
        Me.btnGoToSearch.Name = "検索に戻る"
        Me.btnGoToSearch.Size = New System.Drawing.Size(208, 25)
        Me.btnGoToSearch.TabIndex = 5
        Me.btnGoToSearch.Text = "検索に戻る"
        Me.btnGoToSearch.UseVisualStyleBackColor = True
        '
        'btnGoToImport
        '
        Me.btnGoToImport.Dock = System.Windows.Forms.DockStyle.Fill
        Me.btnGoToImport.Font = New System.Drawing.Font("Meiryo UI", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.btnGoToImport.Location = New System.Drawing.Point(296, 84)
        Me.btnGoToImport.Margin = New System.Windows.Forms.Padding(30, 3, 30, 3)
        Me.btnGoToImport.Name = "インポート"
        Me.btnGoToImport.Size = New System.Drawing.Size(206, 25)
        Me.btnGoToImport.TabIndex = 4
        Me.btnGoToImport.Text = "インポート"
        Me.btnGoToImport.UseVisualStyleBackColor = True
        '
        'lblYearMonth
        '
        Me.lblYearMonth.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.lblYearMonth.AutoSize = True
        Me.tlpManage.SetColumnSpan(Me.lblYearMonth, 3)
        Me.lblYearMonth.Font = New System.Drawing.Font("Meiryo UI", 26.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.lblYearMonth.Location = New System.Drawing.Point(235, 4)
        Me.lblYearMonth.Name = "lblYearMonth"
        Me.lblYearMonth.Size = New System.Drawing.Size(330, 35)
        Me.lblYearMonth.TabIndex = 0
        Me.lblYearMonth.Text = "ＯＯｏｏ１２月分 "
        '
        'pnlList
        '
        Me.tlpManage.SetColumnSpan(Me.pnlList, 3)
        Me.pnlList.Controls.Add(Me.dtpYearMonth)
        Me.pnlList.Controls.Add(Me.lblTitle)
        Me.pnlList.Dock = System.Windows.Forms.DockStyle.Fill
        Me.pnlList.Location = New System.Drawing.Point(3, 47)
        Me.pnlList.Name = "pnlList"
        Me.pnlList.Size = New System.Drawing.Size(794, 31)
        Me.pnlList.TabIndex = 2
        '
        'dtpYearMonth
        '
        Me.dtpYearMonth.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.dtpYearMonth.CustomFormat = "yyyy年　M　月分"
        Me.dtpYearMonth.Font = New System.Drawing.Font("Meiryo UI", 10.5!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.dtpYearMonth.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.dtpYearMonth.Location = New System.Drawing.Point(511, 3)
        Me.dtpYearMonth.Name = "dtpYearMonth"
        Me.dtpYearMonth.Size = New System.Drawing.Size(209, 23)
        Me.dtpYearMonth.TabIndex = 1
        '
        'lblTitle
        '
        Me.lblTitle.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.lblTitle.AutoSize = True
        Me.lblTitle.Font = New System.Drawing.Font("Meiryo UI", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.lblTitle.Location = New System.Drawing.Point(83, 5)
        Me.lblTitle.Name = "lblTitle"
        Me.lblTitle.Size = New System.Drawing.Size(428, 19)
        Me.lblTitle.TabIndex = 0
        Me.lblTitle.Text = "* マスタ管理・編集　（オペレーター管理）　****** 世界一のオペレーター界  ******"
        '
        'btnReload
        '
        Me.btnReload.Dock = System.Windows.Forms.DockStyle.Fill
        Me.btnReload.Font = New System.Drawing.Font("Meiryo UI", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.btnReload.Location = New System.Drawing.Point(30, 84)
        Me.btnReload.Margin = New System.Windows.Forms.Padding(30, 3, 30, 3)
        Me.btnReload.Name = "更新"
        Me.btnReload.Size = New System.Drawing.Size(206, 25)
        Me.btnReload.TabIndex = 3
        Me.btnReload.Text = "更新"
        Me.btnReload.UseVisualStyleBackColor = True
        '
        'tbcList
        '
        Me.tlpManage.SetColumnSpan(Me.tbcList, 3)
        Me.tbcList.Controls.Add(Me.tpgTani)
        Me.tbcList.Controls.Add(Me.tpgMaker)
        Me.tbcList.Controls.Add(Me.tpgHinshu)
        Me.tbcList.Controls.Add(Me.tpgShikibetsu)
        Me.tbcList.Controls.Add(Me.tpgKomoku)
        Me.tbcList.Controls.Add(Me.tpgTaishoshamei)
        Me.tbcList.Controls.Add(Me.tpgTaishoshakubun)
        Me.tbcList.Controls.Add(Me.tpgChikunumb)
        Me.tbcList.Controls.Add(Me.tpgShishagetsu)
        Me.tbcList.Controls.Add(Me.tpgShokubutsu)
        Me.tbcList.Controls.Add(Me.tpgKanri)
        Me.tbcList.Controls.Add(Me.tpgLotno)
        Me.tbcList.Controls.Add(Me.tpgGenryoshubetsu)
        Me.tbcList.Controls.Add(Me.tpgKankatsu)
        Me.tbcList.Controls.Add(Me.tpgNebari)
        Me.tbcList.Controls.Add(Me.tpgNoshu1)
        Me.tbcList.Controls.Add(Me.tpgNoshu2)
        Me.tbcList.Controls.Add(Me.tpgNoshu3)
        Me.tbcList.Controls.Add(Me.tpgNoshu4)
        Me.tbcList.Controls.Add(Me.tpgZairyo)
        Me.tbcList.Controls.Add(Me.tpgUnit)
        Me.tbcList.Controls.Add(Me.tpgZaiko)
        Me.tbcList.Controls.Add(Me.tpgKen)
        Me.tbcList.Controls.Add(Me.tpgShi)
        Me.tbcList.Controls.Add(Me.tpgJusho1)
        Me.tbcList.Controls.Add(Me.tpgJusho2)
        Me.tbcList.Controls.Add(Me.tpgJyunin)
        Me.tbcList.Controls.Add(Me.tpgHoshasen)
        Me.tbcList.Controls.Add(Me.tpgKagakushishitsu)
        Me.tbcList.Controls.Add(Me.tpgMitsudo)
        Me.tbcList.Controls.Add(Me.tpgInchiki)
        Me.tbcList.Controls.Add(Me.tpgBatch)
        Me.tbcList.Controls.Add(Me.tpgMachi)
        Me.tbcList.Controls.Add(Me.tpgKagakubutsu)
        Me.tbcList.Controls.Add(Me.tpgKachishiki)
        Me.tbcList.Controls.Add(Me.tpgKani)
        Me.tbcList.Controls.Add(Me.tpgFunmatsughata)
        Me.tbcList.Controls.Add(Me.tpgKongo)
        Me.tbcList.Controls.Add(Me.tpgRyushi)
        Me.tbcList.Controls.Add(Me.tpgTaisho)
        Me.tbcList.Controls.Add(Me.tpgTsushabunrui)
        Me.tbcList.Controls.Add(Me.tpgUsage)
        Me.tbcList.Controls.Add(Me.tpgKikaku)
        Me.tbcList.Controls.Add(Me.tpgIri)
        Me.tbcList.Controls.Add(Me.tpgZaikokisetsu)
        Me.tbcList.Controls.Add(Me.tpgYusen)
        Me.tbcList.Controls.Add(Me.tpgHinkoku)
        Me.tbcList.Controls.Add(Me.tpgOekiminot)
        Me.tbcList.Controls.Add(Me.tpgKoujo)
        Me.tbcList.Controls.Add(Me.tpgSyokuchuHinbetsu)
        Me.tbcList.Controls.Add(Me.tpgSyokuchuHinmei1)
        Me.tbcList.Controls.Add(Me.tpgSyokuchuHinmei2)
        Me.tbcList.Controls.Add(Me.tpgSyokuchuHinmei3)
        Me.tbcList.Controls.Add(Me.tpgSyokuchuKanribango)
        Me.tbcList.Controls.Add(Me.tpgSyokuchuTaniyunyurya)
        Me.tbcList.Controls.Add(Me.tpgChanen)
        Me.tbcList.Controls.Add(Me.tpgE0)
        Me.tbcList.Controls.Add(Me.tpgE1)
        Me.tbcList.Controls.Add(Me.TabPage59)
        Me.tbcList.Controls.Add(Me.TabPage60)
        Me.tbcList.Controls.Add(Me.TabPage61)
        Me.tbcList.Dock = System.Windows.Forms.DockStyle.Fill
        Me.tbcList.Location = New System.Drawing.Point(3, 115)
        Me.tbcList.Name = "tbcList"
        Me.tbcList.SelectedIndex = 0
        Me.tbcList.Size = New System.Drawing.Size(794, 452)
        Me.tbcList.TabIndex = 6
        '
        'tpgTani
        '
        Me.tpgTani.Controls.Add(Me.dgvTani)
        Me.tpgTani.Location = New System.Drawing.Point(4, 22)
        Me.tpgTani.Name = "tpgTani"
        Me.tpgTani.Padding = New System.Windows.Forms.Padding(3)
        Me.tpgTani.Size = New System.Drawing.Size(786, 426)
        Me.tpgTani.TabIndex = 0
        Me.tpgTani.Text = "単位"
        Me.tpgTani.UseVisualStyleBackColor = True
        '
        'dgvTani
        '
        Me.dgvTani.AutoSizeColumnsMode = System.Windows.Forms.DataGridViewAutoSizeColumnsMode.Fill
        Me.dgvTani.ColumnHeadersBorderStyle = System.Windows.Forms.DataGridViewHeaderBorderStyle.[Single]
        DataGridViewCellStyle1.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle1.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle1.Font = New System.Drawing.Font("Meiryo UI", 10.5!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        DataGridViewCellStyle1.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle1.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle1.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle1.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.dgvTani.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle1
        Me.dgvTani.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.dgvTani.Dock = System.Windows.Forms.DockStyle.Fill
        Me.dgvTani.EnableHeadersVisualStyles = False
        Me.dgvTani.Location = New System.Drawing.Point(3, 3)
        Me.dgvTani.Name = "dgvTani"
        Me.dgvTani.RowTemplate.Height = 23
        Me.dgvTani.Size = New System.Drawing.Size(780, 420)
        Me.dgvTani.TabIndex = 0
        '
        'tpgMaker
        '
        Me.tpgMaker.Controls.Add(Me.dgvMaker)
        Me.tpgMaker.Location = New System.Drawing.Point(4, 22)
        Me.tpgMaker.Name = "tpgMaker"
        Me.tpgMaker.Padding = New System.Windows.Forms.Padding(3)
        Me.tpgMaker.Size = New System.Drawing.Size(786, 445)
        Me.tpgMaker.TabIndex = 1
        Me.tpgMaker.Text = "メーカー"
        Me.tpgMaker.UseVisualStyleBackColor = True
        '
        'dgvMaker
        '
        Me.dgvMaker.AutoSizeColumnsMode = System.Windows.Forms.DataGridViewAutoSizeColumnsMode.Fill
        Me.dgvMaker.ColumnHeadersBorderStyle = System.Windows.Forms.DataGridViewHeaderBorderStyle.[Single]
        DataGridViewCellStyle2.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle2.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle2.Font = New System.Drawing.Font("Meiryo UI", 10.5!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        DataGridViewCellStyle2.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle2.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle2.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle2.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.dgvMaker.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle2
        Me.dgvMaker.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.dgvMaker.Dock = System.Windows.Forms.DockStyle.Fill
        Me.dgvMaker.EnableHeadersVisualStyles = False
        Me.dgvMaker.Location = New System.Drawing.Point(3, 3)
        Me.dgvMaker.Name = "dgvMaker"
        Me.dgvMaker.RowTemplate.Height = 23
        Me.dgvMaker.Size = New System.Drawing.Size(780, 439)
        Me.dgvMaker.TabIndex = 1
        '
        'tpgHinshu
        '
        Me.tpgHinshu.Controls.Add(Me.dgvHinshu)
        Me.tpgHinshu.Location = New System.Drawing.Point(4, 22)
        Me.tpgHinshu.Name = "tpgHinshu"
        Me.tpgHinshu.Padding = New System.Windows.Forms.Padding(3)
        Me.tpgHinshu.Size = New System.Drawing.Size(786, 445)
        Me.tpgHinshu.TabIndex = 2
        Me.tpgHinshu.Text = "品種"
        Me.tpgHinshu.UseVisualStyleBackColor = True
        '
        'dgvHinshu
        '
        Me.dgvHinshu.AutoSizeColumnsMode = System.Windows.Forms.DataGridViewAutoSizeColumnsMode.Fill
        Me.dgvHinshu.ColumnHeadersBorderStyle = System.Windows.Forms.DataGridViewHeaderBorderStyle.[Single]
        DataGridViewCellStyle3.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle3.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle3.Font = New System.Drawing.Font("Meiryo UI", 10.5!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        DataGridViewCellStyle3.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle3.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle3.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle3.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.dgvHinshu.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle3
        Me.dgvHinshu.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.dgvHinshu.Dock = System.Windows.Forms.DockStyle.Fill
        Me.dgvHinshu.EnableHeadersVisualStyles = False
        Me.dgvHinshu.Location = New System.Drawing.Point(3, 3)
        Me.dgvHinshu.Name = "dgvHinshu"
        Me.dgvHinshu.RowTemplate.Height = 23
        Me.dgvHinshu.Size = New System.Drawing.Size(780, 439)
        Me.dgvHinshu.TabIndex = 2
        '
        'tpgShikibetsu
        '
        Me.tpgShikibetsu.Controls.Add(Me.dgvShikibetsu)
        Me.tpgShikibetsu.Location = New System.Drawing.Point(4, 22)
        Me.tpgShikibetsu.Name = "tpgShikibetsu"
        Me.tpgShikibetsu.Size = New System.Drawing.Size(786, 445)
        Me.tpgShikibetsu.TabIndex = 3
        Me.tpgShikibetsu.Text = "識別"
        Me.tpgShikibetsu.UseVisualStyleBackColor = True
        '
        'dgvShikibetsu
        '
        Me.dgvShikibetsu.AutoSizeColumnsMode = System.Windows.Forms.DataGridViewAutoSizeColumnsMode.Fill
        Me.dgvShikibetsu.ColumnHeadersBorderStyle = System.Windows.Forms.DataGridViewHeaderBorderStyle.[Single]
        DataGridViewCellStyle4.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle4.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle4.Font = New System.Drawing.Font("Meiryo UI", 10.5!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        DataGridViewCellStyle4.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle4.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle4.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle4.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.dgvShikibetsu.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle4
        Me.dgvShikibetsu.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.dgvShikibetsu.Dock = System.Windows.Forms.DockStyle.Fill
        Me.dgvShikibetsu.EnableHeadersVisualStyles = False
        Me.dgvShikibetsu.Location = New System.Drawing.Point(0, 0)
        Me.dgvShikibetsu.Name = "dgvShikibetsu"
        Me.dgvShikibetsu.RowTemplate.Height = 23
        Me.dgvShikibetsu.Size = New System.Drawing.Size(786, 445)
        Me.dgvShikibetsu.TabIndex = 2
        '
        'tpgKomoku
        '
        Me.tpgKomoku.Controls.Add(Me.dgvKomoku)
        Me.tpgKomoku.Location = New System.Drawing.Point(4, 22)
        Me.tpgKomoku.Name = "tpgKomoku"
        Me.tpgKomoku.Size = New System.Drawing.Size(786, 445)
        Me.tpgKomoku.TabIndex = 4
        Me.tpgKomoku.Text = "項目_対象物質群"
        Me.tpgKomoku.UseVisualStyleBackColor = True
        '
        'dgvKomoku
        '
        Me.dgvKomoku.AutoSizeColumnsMode = System.Windows.Forms.DataGridViewAutoSizeColumnsMode.Fill
        Me.dgvKomoku.ColumnHeadersBorderStyle = System.Windows.Forms.DataGridViewHeaderBorderStyle.[Single]
        DataGridViewCellStyle5.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle5.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle5.Font = New System.Drawing.Font("Meiryo UI", 10.5!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        DataGridViewCellStyle5.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle5.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle5.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle5.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.dgvKomoku.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle5
        Me.dgvKomoku.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.dgvKomoku.Dock = System.Windows.Forms.DockStyle.Fill
        Me.dgvKomoku.EnableHeadersVisualStyles = False
        Me.dgvKomoku.Location = New System.Drawing.Point(0, 0)
        Me.dgvKomoku.Name = "dgvKomoku"
        Me.dgvKomoku.RowTemplate.Height = 23
        Me.dgvKomoku.Size = New System.Drawing.Size(786, 445)
        Me.dgvKomoku.TabIndex = 2
        '
        'tpgTaishoshamei
        '
        Me.tpgTaishoshamei.Controls.Add(Me.dgvTaishoshamei)
        Me.tpgTaishoshamei.Location = New System.Drawing.Point(4, 22)
        Me.tpgTaishoshamei.Name = "tpgTaishoshamei"
        Me.tpgTaishoshamei.Size = New System.Drawing.Size(786, 445)
        Me.tpgTaishoshamei.TabIndex = 5
        Me.tpgTaishoshamei.Text = "対象者名"
        Me.tpgTaishoshamei.UseVisualStyleBackColor = True
        '
        'dgvTaishoshamei
        '
        Me.dgvTaishoshamei.AutoSizeColumnsMode = System.Windows.Forms.DataGridViewAutoSizeColumnsMode.Fill
        Me.dgvTaishoshamei.ColumnHeadersBorderStyle = System.Windows.Forms.DataGridViewHeaderBorderStyle.[Single]
        DataGridViewCellStyle6.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle6.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle6.Font = New System.Drawing.Font("Meiryo UI", 10.5!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        DataGridViewCellStyle6.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle6.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle6.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle6.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.dgvTaishoshamei.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle6
        Me.dgvTaishoshamei.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.dgvTaishoshamei.Dock = System.Windows.Forms.DockStyle.Fill
        Me.dgvTaishoshamei.EnableHeadersVisualStyles = False
        Me.dgvTaishoshamei.Location = New System.Drawing.Point(0, 0)
        Me.dgvTaishoshamei.Name = "dgvTaishoshamei"
        Me.dgvTaishoshamei.RowTemplate.Height = 23
        Me.dgvTaishoshamei.Size = New System.Drawing.Size(786, 445)
        Me.dgvTaishoshamei.TabIndex = 2
        '
        'tpgTaishoshakubun
        '
        Me.tpgTaishoshakubun.Controls.Add(Me.dgvTaishoshakubun)
        Me.tpgTaishoshakubun.Location = New System.Drawing.Point(4, 22)
        Me.tpgTaishoshakubun.Name = "tpgTaishoshakubun"
        Me.tpgTaishoshakubun.Size = New System.Drawing.Size(786, 445)
        Me.tpgTaishoshakubun.TabIndex = 6
        Me.tpgTaishoshakubun.Text = "対象者区分"
        Me.tpgTaishoshakubun.UseVisualStyleBackColor = True
        '
        'dgvTaishoshakubun
        '
        Me.dgvTaishoshakubun.AutoSizeColumnsMode = System.Windows.Forms.DataGridViewAutoSizeColumnsMode.Fill
        Me.dgvTaishoshakubun.ColumnHeadersBorderStyle = System.Windows.Forms.DataGridViewHeaderBorderStyle.[Single]
        DataGridViewCellStyle7.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle7.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle7.Font = New System.Drawing.Font("Meiryo UI", 10.5!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        DataGridViewCellStyle7.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle7.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle7.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle7.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.dgvTaishoshakubun.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle7
        Me.dgvTaishoshakubun.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.dgvTaishoshakubun.Dock = System.Windows.Forms.DockStyle.Fill
        Me.dgvTaishoshakubun.EnableHeadersVisualStyles = False
        Me.dgvTaishoshakubun.Location = New System.Drawing.Point(0, 0)
        Me.dgvTaishoshakubun.Name = "dgvTaishoshakubun"
        Me.dgvTaishoshakubun.RowTemplate.Height = 23
        Me.dgvTaishoshakubun.Size = New System.Drawing.Size(786, 445)
        Me.dgvTaishoshakubun.TabIndex = 2
        '
        'tpgChikunumb
        '
        Me.tpgChikunumb.Controls.Add(Me.dgvChikunumb)
        Me.tpgChikunumb.Location = New System.Drawing.Point(4, 22)
        Me.tpgChikunumb.Name = "tpgChikunumb"
        Me.tpgChikunumb.Size = New System.Drawing.Size(786, 445)
        Me.tpgChikunumb.TabIndex = 7
        Me.tpgChikunumb.Text = "畜群数"
        Me.tpgChikunumb.UseVisualStyleBackColor = True
        '
        'dgvChikunumb
        '
        Me.dgvChikunumb.AutoSizeColumnsMode = System.Windows.Forms.DataGridViewAutoSizeColumnsMode.Fill
        Me.dgvChikunumb.ColumnHeadersBorderStyle = System.Windows.Forms.DataGridViewHeaderBorderStyle.[Single]
        DataGridViewCellStyle8.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle8.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle8.Font = New System.Drawing.Font("Meiryo UI", 10.5!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        DataGridViewCellStyle8.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle8.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle8.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle8.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.dgvChikunumb.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle8
        Me.dgvChikunumb.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.dgvChikunumb.Dock = System.Windows.Forms.DockStyle.Fill
        Me.dgvChikunumb.EnableHeadersVisualStyles = False
        Me.dgvChikunumb.Location = New System.Drawing.Point(0, 0)
        Me.dgvChikunumb.Name = "dgvChikunumb"
        Me.dgvChikunumb.RowTemplate.Height = 23
        Me.dgvChikunumb.Size = New System.Drawing.Size(786, 445)
        Me.dgvChikunumb.TabIndex = 2
        '
        'tpgShishagetsu
        '
        Me.tpgShishagetsu.Controls.Add(Me.dgvShishagetsu)
        Me.tpgShishagetsu.Location = New System.Drawing.Point(4, 22)
        Me.tpgShishagetsu.Name = "tpgShishagetsu"
        Me.tpgShishagetsu.Size = New System.Drawing.Size(786, 445)
        Me.tpgShishagetsu.TabIndex = 8
        Me.tpgShishagetsu.Text = "施肥月"
        Me.tpgShishagetsu.UseVisualStyleBackColor = True
        '
        'dgvShishagetsu
        '
        Me.dgvShishagetsu.AutoSizeColumnsMode = System.Windows.Forms.DataGridViewAutoSizeColumnsMode.Fill
        Me.dgvShishagetsu.ColumnHeadersBorderStyle = System.Windows.Forms.DataGridViewHeaderBorderStyle.[Single]
        DataGridViewCellStyle9.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle9.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle9.Font = New System.Drawing.Font("Meiryo UI", 10.5!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        DataGridViewCellStyle9.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle9.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle9.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle9.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.dgvShishagetsu.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle9
        Me.dgvShishagetsu.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.dgvShishagetsu.Dock = System.Windows.Forms.DockStyle.Fill
        Me.dgvShishagetsu.EnableHeadersVisualStyles = False
        Me.dgvShishagetsu.Location = New System.Drawing.Point(0, 0)
        Me.dgvShishagetsu.Name = "dgvShishagetsu"
        Me.dgvShishagetsu.RowTemplate.Height = 23
        Me.dgvShishagetsu.Size = New System.Drawing.Size(786, 445)
        Me.dgvShishagetsu.TabIndex = 2
        '
        'tpgShokubutsu
        '
        Me.tpgShokubutsu.Controls.Add(Me.dgvShokubutsu)
        Me.tpgShokubutsu.Location = New System.Drawing.Point(4, 22)
        Me.tpgShokubutsu.Name = "tpgShokubutsu"
        Me.tpgShokubutsu.Size = New System.Drawing.Size(786, 445)
        Me.tpgShokubutsu.TabIndex = 9
        Me.tpgShokubutsu.Text = "植物"
        Me.tpgShokubutsu.UseVisualStyleBackColor = True
        '
        'dgvShokubutsu
        '
        Me.dgvShokubutsu.AutoSizeColumnsMode = System.Windows.Forms.DataGridViewAutoSizeColumnsMode.Fill
        Me.dgvShokubutsu.ColumnHeadersBorderStyle = System.Windows.Forms.DataGridViewHeaderBorderStyle.[Single]
        DataGridViewCellStyle10.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle10.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle10.Font = New System.Drawing.Font("Meiryo UI", 10.5!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        DataGridViewCellStyle10.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle10.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle10.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle10.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.dgvShokubutsu.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle10
        Me.dgvShokubutsu.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.dgvShokubutsu.Dock = System.Windows.Forms.DockStyle.Fill
        Me.dgvShokubutsu.EnableHeadersVisualStyles = False
        Me.dgvShokubutsu.Location = New System.Drawing.Point(0, 0)
        Me.dgvShokubutsu.Name = "dgvShokubutsu"
        Me.dgvShokubutsu.RowTemplate.Height = 23
        Me.dgvShokubutsu.Size = New System.Drawing.Size(786, 445)
        Me.dgvShokubutsu.TabIndex = 2
        '
        'tpgKanri
        '
        Me.tpgKanri.Controls.Add(Me.dgvKanri)
        Me.tpgKanri.Location = New System.Drawing.Point(4, 22)
        Me.tpgKanri.Name = "tpgKanri"
        Me.tpgKanri.Size = New System.Drawing.Size(786, 445)
        Me.tpgKanri.TabIndex = 10
        Me.tpgKanri.Text = "管理No"
        Me.tpgKanri.UseVisualStyleBackColor = True
        '
        'dgvKanri
        '
        Me.dgvKanri.AutoSizeColumnsMode = System.Windows.Forms.DataGridViewAutoSizeColumnsMode.Fill
        Me.dgvKanri.ColumnHeadersBorderStyle = System.Windows.Forms.DataGridViewHeaderBorderStyle.[Single]
        DataGridViewCellStyle11.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle11.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle11.Font = New System.Drawing.Font("Meiryo UI", 10.5!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        DataGridViewCellStyle11.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle11.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle11.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle11.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.dgvKanri.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle11
        Me.dgvKanri.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.dgvKanri.Dock = System.Windows.Forms.DockStyle.Fill
        Me.dgvKanri.EnableHeadersVisualStyles = False
        Me.dgvKanri.Location = New System.Drawing.Point(0, 0)
        Me.dgvKanri.Name = "dgvKanri"
        Me.dgvKanri.RowTemplate.Height = 23
        Me.dgvKanri.Size = New System.Drawing.Size(786, 445)
        Me.dgvKanri.TabIndex = 2
        '
        'tpgLotno
        '
        Me.tpgLotno.Controls.Add(Me.dgvLotno)
        Me.tpgLotno.Location = New System.Drawing.Point(4, 22)
        Me.tpgLotno.Name = "tpgLotno"
        Me.tpgLotno.Size = New System.Drawing.Size(786, 445)
        Me.tpgLotno.TabIndex = 11
        Me.tpgLotno.Text = "LotNo"
        Me.tpgLotno.UseVisualStyleBackColor = True
        '
        'dgvLotno
        '
        Me.dgvLotno.AutoSizeColumnsMode = System.Windows.Forms.DataGridViewAutoSizeColumnsMode.Fill
        Me.dgvLotno.ColumnHeadersBorderStyle = System.Windows.Forms.DataGridViewHeaderBorderStyle.[Single]
        DataGridViewCellStyle12.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle12.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle12.Font = New System.Drawing.Font("Meiryo UI", 10.5!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        DataGridViewCellStyle12.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle12.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle12.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle12.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.dgvLotno.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle12
        Me.dgvLotno.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.dgvLotno.Dock = System.Windows.Forms.DockStyle.Fill
        Me.dgvLotno.EnableHeadersVisualStyles = False
        Me.dgvLotno.Location = New System.Drawing.Point(0, 0)
        Me.dgvLotno.Name = "dgvLotno"
        Me.dgvLotno.RowTemplate.Height = 23
        Me.dgvLotno.Size = New System.Drawing.Size(786, 445)
        Me.dgvLotno.TabIndex = 2
        '
        'tpgGenryoshubetsu
        '
        Me.tpgGenryoshubetsu.Controls.Add(Me.Grid01)
        Me.tpgGenryoshubetsu.Location = New System.Drawing.Point(4, 22)
        Me.tpgGenryoshubetsu.Name = "tpgGenryoshubetsu"
        Me.tpgGenryoshubetsu.Size = New System.Drawing.Size(786, 445)
        Me.tpgGenryoshubetsu.TabIndex = 12
        Me.tpgGenryoshubetsu.Text = "原料種別"
        Me.tpgGenryoshubetsu.UseVisualStyleBackColor = True
        '
        'Grid01
        '
        Me.Grid01.AutoSizeColumnsMode = System.Windows.Forms.DataGridViewAutoSizeColumnsMode.Fill
        Me.Grid01.ColumnHeadersBorderStyle = System.Windows.Forms.DataGridViewHeaderBorderStyle.[Single]
        DataGridViewCellStyle13.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle13.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle13.Font = New System.Drawing.Font("Meiryo UI", 10.5!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        DataGridViewCellStyle13.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle13.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle13.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle13.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.Grid01.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle13
        Me.Grid01.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.Grid01.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Grid01.EnableHeadersVisualStyles = False
        Me.Grid01.Location = New System.Drawing.Point(0, 0)
        Me.Grid01.Name = "dgvGenryoshubetsu"
        Me.Grid01.RowTemplate.Height = 23
        Me.Grid01.Size = New System.Drawing.Size(786, 445)
        Me.Grid01.TabIndex = 2
        '
        'tpgKankatsu
        '
        Me.tpgKankatsu.Controls.Add(Me.Grid02)
        Me.tpgKankatsu.Location = New System.Drawing.Point(4, 22)
        Me.tpgKankatsu.Name = "tpgKankatsu"
        Me.tpgKankatsu.Size = New System.Drawing.Size(786, 445)
        Me.tpgKankatsu.TabIndex = 13
        Me.tpgKankatsu.Text = "管轄"
        Me.tpgKankatsu.UseVisualStyleBackColor = True
        '
        'Grid02
        '
        Me.Grid02.AutoSizeColumnsMode = System.Windows.Forms.DataGridViewAutoSizeColumnsMode.Fill
        Me.Grid02.ColumnHeadersBorderStyle = System.Windows.Forms.DataGridViewHeaderBorderStyle.[Single]
        DataGridViewCellStyle14.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle14.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle14.Font = New System.Drawing.Font("Meiryo UI", 10.5!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        DataGridViewCellStyle14.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle14.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle14.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle14.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.Grid02.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle14
        Me.Grid02.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.Grid02.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Grid02.EnableHeadersVisualStyles = False
        Me.Grid02.Location = New System.Drawing.Point(0, 0)
        Me.Grid02.Name = "dgvKankatsu"
        Me.Grid02.RowTemplate.Height = 23
        Me.Grid02.Size = New System.Drawing.Size(786, 445)
        Me.Grid02.TabIndex = 2
        '
        'tpgNebari
        '
        Me.tpgNebari.Controls.Add(Me.Grid03)
        Me.tpgNebari.Location = New System.Drawing.Point(4, 22)
        Me.tpgNebari.Name = "tpgNebari"
        Me.tpgNebari.Size = New System.Drawing.Size(786, 445)
        Me.tpgNebari.TabIndex = 14
        Me.tpgNebari.Text = "根張り"
        Me.tpgNebari.UseVisualStyleBackColor = True
        '
        'Grid03
        '
        Me.Grid03.AutoSizeColumnsMode = System.Windows.Forms.DataGridViewAutoSizeColumnsMode.Fill
        Me.Grid03.ColumnHeadersBorderStyle = System.Windows.Forms.DataGridViewHeaderBorderStyle.[Single]
        DataGridViewCellStyle15.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle15.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle15.Font = New System.Drawing.Font("Meiryo UI", 10.5!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        DataGridViewCellStyle15.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle15.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle15.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle15.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.Grid03.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle15
        Me.Grid03.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.Grid03.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Grid03.EnableHeadersVisualStyles = False
        Me.Grid03.Location = New System.Drawing.Point(0, 0)
        Me.Grid03.Name = "dgvNebari"
        Me.Grid03.RowTemplate.Height = 23
        Me.Grid03.Size = New System.Drawing.Size(786, 445)
        Me.Grid03.TabIndex = 2
        '
        'tpgNoshu1
        '
        Me.tpgNoshu1.Controls.Add(Me.Grid04)
        Me.tpgNoshu1.Location = New System.Drawing.Point(4, 22)
        Me.tpgNoshu1.Name = "tpgNoshu1"
        Me.tpgNoshu1.Size = New System.Drawing.Size(786, 445)
        Me.tpgNoshu1.TabIndex = 15
        Me.tpgNoshu1.Text = "農種（1)"
        Me.tpgNoshu1.UseVisualStyleBackColor = True
        '
        'Grid04
        '
        Me.Grid04.AutoSizeColumnsMode = System.Windows.Forms.DataGridViewAutoSizeColumnsMode.Fill
        Me.Grid04.ColumnHeadersBorderStyle = System.Windows.Forms.DataGridViewHeaderBorderStyle.[Single]
        DataGridViewCellStyle16.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle16.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle16.Font = New System.Drawing.Font("Meiryo UI", 10.5!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        DataGridViewCellStyle16.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle16.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle16.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle16.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.Grid04.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle16
        Me.Grid04.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.Grid04.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Grid04.EnableHeadersVisualStyles = False
        Me.Grid04.Location = New System.Drawing.Point(0, 0)
        Me.Grid04.Name = "dgvNoshu1"
        Me.Grid04.RowTemplate.Height = 23
        Me.Grid04.Size = New System.Drawing.Size(786, 445)
        Me.Grid04.TabIndex = 2
        '
        'tpgNoshu2
        '
        Me.tpgNoshu2.Controls.Add(Me.Grid05)
        Me.tpgNoshu2.Location = New System.Drawing.Point(4, 22)
        Me.tpgNoshu2.Name = "tpgNoshu2"
        Me.tpgNoshu2.Size = New System.Drawing.Size(786, 445)
        Me.tpgNoshu2.TabIndex = 16
        Me.tpgNoshu2.Text = "農種（2)"
        Me.tpgNoshu2.UseVisualStyleBackColor = True
        '
        'Grid05
        '
        Me.Grid05.AutoSizeColumnsMode = System.Windows.Forms.DataGridViewAutoSizeColumnsMode.Fill
        Me.Grid05.ColumnHeadersBorderStyle = System.Windows.Forms.DataGridViewHeaderBorderStyle.[Single]
        DataGridViewCellStyle17.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle17.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle17.Font = New System.Drawing.Font("Meiryo UI", 10.5!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        DataGridViewCellStyle17.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle17.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle17.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle17.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.Grid05.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle17
        Me.Grid05.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.Grid05.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Grid05.EnableHeadersVisualStyles = False
        Me.Grid05.Location = New System.Drawing.Point(0, 0)
        Me.Grid05.Name = "dgvNoshu2"
        Me.Grid05.RowTemplate.Height = 23
        Me.Grid05.Size = New System.Drawing.Size(786, 445)
        Me.Grid05.TabIndex = 2
        '
        'tpgNoshu3
        '
        Me.tpgNoshu3.Controls.Add(Me.Grid06)
        Me.tpgNoshu3.Location = New System.Drawing.Point(4, 22)
        Me.tpgNoshu3.Name = "tpgNoshu3"
        Me.tpgNoshu3.Size = New System.Drawing.Size(786, 445)
        Me.tpgNoshu3.TabIndex = 17
        Me.tpgNoshu3.Text = "農種（3)"
        Me.tpgNoshu3.UseVisualStyleBackColor = True
        '
        'Grid06
        '
        Me.Grid06.AutoSizeColumnsMode = System.Windows.Forms.DataGridViewAutoSizeColumnsMode.Fill
        Me.Grid06.ColumnHeadersBorderStyle = System.Windows.Forms.DataGridViewHeaderBorderStyle.[Single]
        DataGridViewCellStyle18.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle18.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle18.Font = New System.Drawing.Font("Meiryo UI", 10.5!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        DataGridViewCellStyle18.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle18.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle18.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle18.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.Grid06.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle18
        Me.Grid06.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.Grid06.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Grid06.EnableHeadersVisualStyles = False
        Me.Grid06.Location = New System.Drawing.Point(0, 0)
        Me.Grid06.Name = "dgvNoshu3"
        Me.Grid06.RowTemplate.Height = 23
        Me.Grid06.Size = New System.Drawing.Size(786, 445)
        Me.Grid06.TabIndex = 2
        '
        'tpgNoshu4
        '
        Me.tpgNoshu4.Controls.Add(Me.Grid07)
        Me.tpgNoshu4.Location = New System.Drawing.Point(4, 22)
        Me.tpgNoshu4.Name = "tpgNoshu4"
        Me.tpgNoshu4.Size = New System.Drawing.Size(786, 445)
        Me.tpgNoshu4.TabIndex = 18
        Me.tpgNoshu4.Text = "農種（4)"
        Me.tpgNoshu4.UseVisualStyleBackColor = True
        '
        'Grid07
        '
        Me.Grid07.AutoSizeColumnsMode = System.Windows.Forms.DataGridViewAutoSizeColumnsMode.Fill
        Me.Grid07.ColumnHeadersBorderStyle = System.Windows.Forms.DataGridViewHeaderBorderStyle.[Single]
        DataGridViewCellStyle19.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle19.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle19.Font = New System.Drawing.Font("Meiryo UI", 10.5!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        DataGridViewCellStyle19.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle19.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle19.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle19.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.Grid07.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle19
        Me.Grid07.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.Grid07.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Grid07.EnableHeadersVisualStyles = False
        Me.Grid07.Location = New System.Drawing.Point(0, 0)
        Me.Grid07.Name = "dgvNoshu4"
        Me.Grid07.RowTemplate.Height = 23
        Me.Grid07.Size = New System.Drawing.Size(786, 445)
        Me.Grid07.TabIndex = 2
        '
        'tpgZairyo
        '
        Me.tpgZairyo.Controls.Add(Me.Grid08)
        Me.tpgZairyo.Location = New System.Drawing.Point(4, 22)
        Me.tpgZairyo.Name = "tpgZairyo"
        Me.tpgZairyo.Size = New System.Drawing.Size(786, 445)
        Me.tpgZairyo.TabIndex = 19
        Me.tpgZairyo.Text = "在庫_資料"
        Me.tpgZairyo.UseVisualStyleBackColor = True
        '
        'Grid08
        '
        Me.Grid08.AutoSizeColumnsMode = System.Windows.Forms.DataGridViewAutoSizeColumnsMode.Fill
        Me.Grid08.ColumnHeadersBorderStyle = System.Windows.Forms.DataGridViewHeaderBorderStyle.[Single]
        DataGridViewCellStyle20.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle20.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle20.Font = New System.Drawing.Font("Meiryo UI", 10.5!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        DataGridViewCellStyle20.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle20.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle20.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle20.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.Grid08.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle20
        Me.Grid08.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.Grid08.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Grid08.EnableHeadersVisualStyles = False
        Me.Grid08.Location = New System.Drawing.Point(0, 0)
        Me.Grid08.Name = "dgvZairyo"
        Me.Grid08.RowTemplate.Height = 23
        Me.Grid08.Size = New System.Drawing.Size(786, 445)
        Me.Grid08.TabIndex = 2
        '
        'tpgUnit
        '
        Me.tpgUnit.Controls.Add(Me.Grid09)
        Me.tpgUnit.Location = New System.Drawing.Point(4, 22)
        Me.tpgUnit.Name = "tpgUnit"
        Me.tpgUnit.Size = New System.Drawing.Size(786, 445)
        Me.tpgUnit.TabIndex = 20
        Me.tpgUnit.Text = "在庫_梱包単位名"
        Me.tpgUnit.UseVisualStyleBackColor = True
        '
        'Grid09
        '
        Me.Grid09.AutoSizeColumnsMode = System.Windows.Forms.DataGridViewAutoSizeColumnsMode.Fill
        Me.Grid09.ColumnHeadersBorderStyle = System.Windows.Forms.DataGridViewHeaderBorderStyle.[Single]
        DataGridViewCellStyle21.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle21.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle21.Font = New System.Drawing.Font("Meiryo UI", 10.5!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        DataGridViewCellStyle21.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle21.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle21.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle21.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.Grid09.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle21
        Me.Grid09.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.Grid09.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Grid09.EnableHeadersVisualStyles = False
        Me.Grid09.Location = New System.Drawing.Point(0, 0)
        Me.Grid09.Name = "dgvUnit"
        Me.Grid09.RowTemplate.Height = 23
        Me.Grid09.Size = New System.Drawing.Size(786, 445)
        Me.Grid09.TabIndex = 2
        '
        'tpgZaiko
        '
        Me.tpgZaiko.Controls.Add(Me.Grid10)
        Me.tpgZaiko.Location = New System.Drawing.Point(4, 22)
        Me.tpgZaiko.Name = "tpgZaiko"
        Me.tpgZaiko.Size = New System.Drawing.Size(786, 445)
        Me.tpgZaiko.TabIndex = 21
        Me.tpgZaiko.Text = "在庫_供給元"
        Me.tpgZaiko.UseVisualStyleBackColor = True
        '
        'Grid10
        '
        Me.Grid10.AutoSizeColumnsMode = System.Windows.Forms.DataGridViewAutoSizeColumnsMode.Fill
        Me.Grid10.ColumnHeadersBorderStyle = System.Windows.Forms.DataGridViewHeaderBorderStyle.[Single]
        DataGridViewCellStyle22.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle22.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle22.Font = New System.Drawing.Font("Meiryo UI", 10.5!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        DataGridViewCellStyle22.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle22.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle22.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle22.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.Grid10.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle22
        Me.Grid10.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.Grid10.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Grid10.EnableHeadersVisualStyles = False
        Me.Grid10.Location = New System.Drawing.Point(0, 0)
        Me.Grid10.Name = "dgvZaiko"
        Me.Grid10.RowTemplate.Height = 23
        Me.Grid10.Size = New System.Drawing.Size(786, 445)
        Me.Grid10.TabIndex = 2
        '
        'tpgKen
        '
        Me.tpgKen.Controls.Add(Me.Grid11)
        Me.tpgKen.Location = New System.Drawing.Point(4, 22)
        Me.tpgKen.Name = "tpgKen"
        Me.tpgKen.Size = New System.Drawing.Size(786, 445)
        Me.tpgKen.TabIndex = 22
        Me.tpgKen.Text = "県"
        Me.tpgKen.UseVisualStyleBackColor = True
        '
        'Grid11
        '
        Me.Grid11.AutoSizeColumnsMode = System.Windows.Forms.DataGridViewAutoSizeColumnsMode.Fill
        Me.Grid11.ColumnHeadersBorderStyle = System.Windows.Forms.DataGridViewHeaderBorderStyle.[Single]
        DataGridViewCellStyle23.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle23.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle23.Font = New System.Drawing.Font("Meiryo UI", 10.5!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        DataGridViewCellStyle23.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle23.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle23.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle23.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.Grid11.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle23
        Me.Grid11.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.Grid11.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Grid11.EnableHeadersVisualStyles = False
        Me.Grid11.Location = New System.Drawing.Point(0, 0)
        Me.Grid11.Name = "dgvKen"
        Me.Grid11.RowTemplate.Height = 23
        Me.Grid11.Size = New System.Drawing.Size(786, 445)
        Me.Grid11.TabIndex = 2
        '
        'tpgShi
        '
        Me.tpgShi.Controls.Add(Me.Grid12)
        Me.tpgShi.Location = New System.Drawing.Point(4, 22)
        Me.tpgShi.Name = "tpgShi"
        Me.tpgShi.Size = New System.Drawing.Size(786, 445)
        Me.tpgShi.TabIndex = 23
        Me.tpgShi.Text = "市"
        Me.tpgShi.UseVisualStyleBackColor = True
        '
        'Grid12
        '
        Me.Grid12.AutoSizeColumnsMode = System.Windows.Forms.DataGridViewAutoSizeColumnsMode.Fill
        Me.Grid12.ColumnHeadersBorderStyle = System.Windows.Forms.DataGridViewHeaderBorderStyle.[Single]
        DataGridViewCellStyle24.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle24.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle24.Font = New System.Drawing.Font("Meiryo UI", 10.5!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        DataGridViewCellStyle24.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle24.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle24.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle24.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.Grid12.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle24
        Me.Grid12.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.Grid12.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Grid12.EnableHeadersVisualStyles = False
        Me.Grid12.Location = New System.Drawing.Point(0, 0)
        Me.Grid12.Name = "dgvShi"
        Me.Grid12.RowTemplate.Height = 23
        Me.Grid12.Size = New System.Drawing.Size(786, 445)
        Me.Grid12.TabIndex = 2
        '
        'tpgJusho1
        '
        Me.tpgJusho1.Controls.Add(Me.Grid13)
        Me.tpgJusho1.Location = New System.Drawing.Point(4, 22)
        Me.tpgJusho1.Name = "tpgJusho1"
        Me.tpgJusho1.Size = New System.Drawing.Size(786, 445)
        Me.tpgJusho1.TabIndex = 24
        Me.tpgJusho1.Text = "住所1"
        Me.tpgJusho1.UseVisualStyleBackColor = True
        '
        'Grid13
        '
        Me.Grid13.AutoSizeColumnsMode = System.Windows.Forms.DataGridViewAutoSizeColumnsMode.Fill
        Me.Grid13.ColumnHeadersBorderStyle = System.Windows.Forms.DataGridViewHeaderBorderStyle.[Single]
        DataGridViewCellStyle25.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle25.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle25.Font = New System.Drawing.Font("Meiryo UI", 10.5!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        DataGridViewCellStyle25.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle25.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle25.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle25.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.Grid13.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle25
        Me.Grid13.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.Grid13.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Grid13.EnableHeadersVisualStyles = False
        Me.Grid13.Location = New System.Drawing.Point(0, 0)
        Me.Grid13.Name = "dgvJusho1"
        Me.Grid13.RowTemplate.Height = 23
        Me.Grid13.Size = New System.Drawing.Size(786, 445)
        Me.Grid13.TabIndex = 2
        '
        'tpgJusho2
        '
        Me.tpgJusho2.Controls.Add(Me.Grid14)
        Me.tpgJusho2.Location = New System.Drawing.Point(4, 22)
        Me.tpgJusho2.Name = "tpgJusho2"
        Me.tpgJusho2.Size = New System.Drawing.Size(786, 445)
        Me.tpgJusho2.TabIndex = 25
        Me.tpgJusho2.Text = "住所2"
        Me.tpgJusho2.UseVisualStyleBackColor = True
        '
        'Grid14
        '
        Me.Grid14.AutoSizeColumnsMode = System.Windows.Forms.DataGridViewAutoSizeColumnsMode.Fill
        Me.Grid14.ColumnHeadersBorderStyle = System.Windows.Forms.DataGridViewHeaderBorderStyle.[Single]
        DataGridViewCellStyle26.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle26.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle26.Font = New System.Drawing.Font("Meiryo UI", 10.5!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        DataGridViewCellStyle26.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle26.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle26.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle26.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.Grid14.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle26
        Me.Grid14.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.Grid14.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Grid14.EnableHeadersVisualStyles = False
        Me.Grid14.Location = New System.Drawing.Point(0, 0)
        Me.Grid14.Name = "dgvJusho2"
        Me.Grid14.RowTemplate.Height = 23
        Me.Grid14.Size = New System.Drawing.Size(786, 445)
        Me.Grid14.TabIndex = 2
        '
        'tpgJyunin
        '
        Me.tpgJyunin.Controls.Add(Me.Grid15)
        Me.tpgJyunin.Location = New System.Drawing.Point(4, 22)
        Me.tpgJyunin.Name = "tpgJyunin"
        Me.tpgJyunin.Size = New System.Drawing.Size(786, 445)
        Me.tpgJyunin.TabIndex = 26
        Me.tpgJyunin.Text = "[実施者]受任者"
        Me.tpgJyunin.UseVisualStyleBackColor = True
        '
        'Grid15
        '
        Me.Grid15.AutoSizeColumnsMode = System.Windows.Forms.DataGridViewAutoSizeColumnsMode.Fill
        Me.Grid15.ColumnHeadersBorderStyle = System.Windows.Forms.DataGridViewHeaderBorderStyle.[Single]
        DataGridViewCellStyle27.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle27.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle27.Font = New System.Drawing.Font("Meiryo UI", 10.5!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        DataGridViewCellStyle27.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle27.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle27.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle27.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.Grid15.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle27
        Me.Grid15.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.Grid15.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Grid15.EnableHeadersVisualStyles = False
        Me.Grid15.Location = New System.Drawing.Point(0, 0)
        Me.Grid15.Name = "dgvJyunin"
        Me.Grid15.RowTemplate.Height = 23
        Me.Grid15.Size = New System.Drawing.Size(786, 445)
        Me.Grid15.TabIndex = 2
        '
        'tpgHoshasen
        '
        Me.tpgHoshasen.Controls.Add(Me.Grid16)
        Me.tpgHoshasen.Location = New System.Drawing.Point(4, 22)
        Me.tpgHoshasen.Name = "tpgHoshasen"
        Me.tpgHoshasen.Size = New System.Drawing.Size(786, 445)
        Me.tpgHoshasen.TabIndex = 27
        Me.tpgHoshasen.Text = "測定項目_放射線量"
        Me.tpgHoshasen.UseVisualStyleBackColor = True
        '
        'Grid16
        '
        Me.Grid16.AutoSizeColumnsMode = System.Windows.Forms.DataGridViewAutoSizeColumnsMode.Fill
        Me.Grid16.ColumnHeadersBorderStyle = System.Windows.Forms.DataGridViewHeaderBorderStyle.[Single]
        DataGridViewCellStyle28.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle28.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle28.Font = New System.Drawing.Font("Meiryo UI", 10.5!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        DataGridViewCellStyle28.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle28.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle28.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle28.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.Grid16.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle28
        Me.Grid16.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.Grid16.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Grid16.EnableHeadersVisualStyles = False
        Me.Grid16.Location = New System.Drawing.Point(0, 0)
        Me.Grid16.Name = "dgvHoshasen"
        Me.Grid16.RowTemplate.Height = 23
        Me.Grid16.Size = New System.Drawing.Size(786, 445)
        Me.Grid16.TabIndex = 2
        '
        'tpgKagakushishitsu
        '
        Me.tpgKagakushishitsu.Controls.Add(Me.Grid17)
        Me.tpgKagakushishitsu.Location = New System.Drawing.Point(4, 22)
        Me.tpgKagakushishitsu.Name = "tpgKagakushishitsu"
        Me.tpgKagakushishitsu.Size = New System.Drawing.Size(786, 445)
        Me.tpgKagakushishitsu.TabIndex = 28
        Me.tpgKagakushishitsu.Text = "化学的性質"
        Me.tpgKagakushishitsu.UseVisualStyleBackColor = True
        '
        'Grid17
        '
        Me.Grid17.AutoSizeColumnsMode = System.Windows.Forms.DataGridViewAutoSizeColumnsMode.Fill
        Me.Grid17.ColumnHeadersBorderStyle = System.Windows.Forms.DataGridViewHeaderBorderStyle.[Single]
        DataGridViewCellStyle29.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle29.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle29.Font = New System.Drawing.Font("Meiryo UI", 10.5!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        DataGridViewCellStyle29.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle29.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle29.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle29.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.Grid17.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle29
        Me.Grid17.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.Grid17.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Grid17.EnableHeadersVisualStyles = False
        Me.Grid17.Location = New System.Drawing.Point(0, 0)
        Me.Grid17.Name = "dgvKagakushishitsu"
        Me.Grid17.RowTemplate.Height = 23
        Me.Grid17.Size = New System.Drawing.Size(786, 445)
        Me.Grid17.TabIndex = 2
        '
        'tpgMitsudo
        '
        Me.tpgMitsudo.Controls.Add(Me.Grid18)
        Me.tpgMitsudo.Location = New System.Drawing.Point(4, 22)
        Me.tpgMitsudo.Name = "tpgMitsudo"
        Me.tpgMitsudo.Size = New System.Drawing.Size(786, 445)
        Me.tpgMitsudo.TabIndex = 29
        Me.tpgMitsudo.Text = "密度"
        Me.tpgMitsudo.UseVisualStyleBackColor = True
        '
        'Grid18
        '
        Me.Grid18.AutoSizeColumnsMode = System.Windows.Forms.DataGridViewAutoSizeColumnsMode.Fill
        Me.Grid18.ColumnHeadersBorderStyle = System.Windows.Forms.DataGridViewHeaderBorderStyle.[Single]
        DataGridViewCellStyle30.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle30.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle30.Font = New System.Drawing.Font("Meiryo UI", 10.5!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        DataGridViewCellStyle30.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle30.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle30.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle30.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.Grid18.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle30
        Me.Grid18.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.Grid18.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Grid18.EnableHeadersVisualStyles = False
        Me.Grid18.Location = New System.Drawing.Point(0, 0)
        Me.Grid18.Name = "dgvMitsudo"
        Me.Grid18.RowTemplate.Height = 23
        Me.Grid18.Size = New System.Drawing.Size(786, 445)
        Me.Grid18.TabIndex = 2
        '
        'tpgInchiki
        '
        Me.tpgInchiki.Controls.Add(Me.Grid19)
        Me.tpgInchiki.Location = New System.Drawing.Point(4, 22)
        Me.tpgInchiki.Name = "tpgInchiki"
        Me.tpgInchiki.Size = New System.Drawing.Size(786, 445)
        Me.tpgInchiki.TabIndex = 30
        Me.tpgInchiki.Text = "員数　他データソース"
        Me.tpgInchiki.UseVisualStyleBackColor = True
        '
        'Grid19
        '
        Me.Grid19.AutoSizeColumnsMode = System.Windows.Forms.DataGridViewAutoSizeColumnsMode.Fill
        Me.Grid19.ColumnHeadersBorderStyle = System.Windows.Forms.DataGridViewHeaderBorderStyle.[Single]
        DataGridViewCellStyle31.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle31.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle31.Font = New System.Drawing.Font("Meiryo UI", 10.5!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        DataGridViewCellStyle31.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle31.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle31.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle31.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.Grid19.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle31
        Me.Grid19.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.Grid19.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Grid19.EnableHeadersVisualStyles = False
        Me.Grid19.Location = New System.Drawing.Point(0, 0)
        Me.Grid19.Name = "dgvInchiki"
        Me.Grid19.RowTemplate.Height = 23
        Me.Grid19.Size = New System.Drawing.Size(786, 445)
        Me.Grid19.TabIndex = 2
        '
        'tpgBatch
        '
        Me.tpgBatch.Controls.Add(Me.Grid20)
        Me.tpgBatch.Location = New System.Drawing.Point(4, 22)
        Me.tpgBatch.Name = "tpgBatch"
        Me.tpgBatch.Size = New System.Drawing.Size(786, 445)
        Me.tpgBatch.TabIndex = 31
        Me.tpgBatch.Text = "バッチ"
        Me.tpgBatch.UseVisualStyleBackColor = True
        '
        'Grid20
        '
        Me.Grid20.AutoSizeColumnsMode = System.Windows.Forms.DataGridViewAutoSizeColumnsMode.Fill
        Me.Grid20.ColumnHeadersBorderStyle = System.Windows.Forms.DataGridViewHeaderBorderStyle.[Single]
        DataGridViewCellStyle32.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle32.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle32.Font = New System.Drawing.Font("Meiryo UI", 10.5!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        DataGridViewCellStyle32.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle32.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle32.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle32.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.Grid20.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle32
        Me.Grid20.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.Grid20.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Grid20.EnableHeadersVisualStyles = False
        Me.Grid20.Location = New System.Drawing.Point(0, 0)
        Me.Grid20.Name = "dgvBatch"
        Me.Grid20.RowTemplate.Height = 23
        Me.Grid20.Size = New System.Drawing.Size(786, 445)
        Me.Grid20.TabIndex = 2
        '
        'tpgMachi
        '
        Me.tpgMachi.Controls.Add(Me.Grid21)
        Me.tpgMachi.Location = New System.Drawing.Point(4, 22)
        Me.tpgMachi.Name = "tpgMachi"
        Me.tpgMachi.Size = New System.Drawing.Size(786, 445)
        Me.tpgMachi.TabIndex = 32
        Me.tpgMachi.Text = "町"
        Me.tpgMachi.UseVisualStyleBackColor = True
        '
        'Grid21
        '
        Me.Grid21.AutoSizeColumnsMode = System.Windows.Forms.DataGridViewAutoSizeColumnsMode.Fill
        Me.Grid21.ColumnHeadersBorderStyle = System.Windows.Forms.DataGridViewHeaderBorderStyle.[Single]
        DataGridViewCellStyle33.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle33.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle33.Font = New System.Drawing.Font("Meiryo UI", 10.5!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        DataGridViewCellStyle33.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle33.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle33.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle33.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.Grid21.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle33
        Me.Grid21.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.Grid21.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Grid21.EnableHeadersVisualStyles = False
        Me.Grid21.Location = New System.Drawing.Point(0, 0)
        Me.Grid21.Name = "dgvMachi"
        Me.Grid21.RowTemplate.Height = 23
        Me.Grid21.Size = New System.Drawing.Size(786, 445)
        Me.Grid21.TabIndex = 2
        '
        'tpgKagakubutsu
        '
        Me.tpgKagakubutsu.Controls.Add(Me.Grid22)
        Me.tpgKagakubutsu.Location = New System.Drawing.Point(4, 22)
        Me.tpgKagakubutsu.Name = "tpgKagakubutsu"
        Me.tpgKagakubutsu.Size = New System.Drawing.Size(786, 445)
        Me.tpgKagakubutsu.TabIndex = 33
        Me.tpgKagakubutsu.Text = "化学物"
        Me.tpgKagakubutsu.UseVisualStyleBackColor = True
        '
        'Grid22
        '
        Me.Grid22.AutoSizeColumnsMode = System.Windows.Forms.DataGridViewAutoSizeColumnsMode.Fill
        Me.Grid22.ColumnHeadersBorderStyle = System.Windows.Forms.DataGridViewHeaderBorderStyle.[Single]
        DataGridViewCellStyle34.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle34.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle34.Font = New System.Drawing.Font("Meiryo UI", 10.5!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        DataGridViewCellStyle34.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle34.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle34.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle34.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.Grid22.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle34
        Me.Grid22.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.Grid22.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Grid22.EnableHeadersVisualStyles = False
        Me.Grid22.Location = New System.Drawing.Point(0, 0)
        Me.Grid22.Name = "dgvKagakubutsu"
        Me.Grid22.RowTemplate.Height = 23
        Me.Grid22.Size = New System.Drawing.Size(786, 445)
        Me.Grid22.TabIndex = 2
        '
        'tpgKachishiki
        '
        Me.tpgKachishiki.Controls.Add(Me.Grid23)
        Me.tpgKachishiki.Location = New System.Drawing.Point(4, 22)
        Me.tpgKachishiki.Name = "tpgKachishiki"
        Me.tpgKachishiki.Size = New System.Drawing.Size(786, 445)
        Me.tpgKachishiki.TabIndex = 34
        Me.tpgKachishiki.Text = "価値式"
        Me.tpgKachishiki.UseVisualStyleBackColor = True
        '
        'Grid23
        '
        Me.Grid23.AutoSizeColumnsMode = System.Windows.Forms.DataGridViewAutoSizeColumnsMode.Fill
        Me.Grid23.ColumnHeadersBorderStyle = System.Windows.Forms.DataGridViewHeaderBorderStyle.[Single]
        DataGridViewCellStyle35.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle35.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle35.Font = New System.Drawing.Font("Meiryo UI", 10.5!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        DataGridViewCellStyle35.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle35.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle35.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle35.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.Grid23.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle35
        Me.Grid23.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.Grid23.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Grid23.EnableHeadersVisualStyles = False
        Me.Grid23.Location = New System.Drawing.Point(0, 0)
        Me.Grid23.Name = "dgvKachishiki"
        Me.Grid23.RowTemplate.Height = 23
        Me.Grid23.Size = New System.Drawing.Size(786, 445)
        Me.Grid23.TabIndex = 2
        '
        'tpgKani
        '
        Me.tpgKani.Controls.Add(Me.Grid24)
        Me.tpgKani.Location = New System.Drawing.Point(4, 22)
        Me.tpgKani.Name = "tpgKani"
        Me.tpgKani.Size = New System.Drawing.Size(786, 445)
        Me.tpgKani.TabIndex = 35
        Me.tpgKani.Text = "過不足"
        Me.tpgKani.UseVisualStyleBackColor = True
        '
        'Grid24
        '
        Me.Grid24.AutoSizeColumnsMode = System.Windows.Forms.DataGridViewAutoSizeColumnsMode.Fill
        Me.Grid24.ColumnHeadersBorderStyle = System.Windows.Forms.DataGridViewHeaderBorderStyle.[Single]
        DataGridViewCellStyle36.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle36.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle36.Font = New System.Drawing.Font("Meiryo UI", 10.5!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        DataGridViewCellStyle36.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle36.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle36.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle36.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.Grid24.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle36
        Me.Grid24.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.Grid24.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Grid24.EnableHeadersVisualStyles = False
        Me.Grid24.Location = New System.Drawing.Point(0, 0)
        Me.Grid24.Name = "dgvKani"
        Me.Grid24.RowTemplate.Height = 23
        Me.Grid24.Size = New System.Drawing.Size(786, 445)
        Me.Grid24.TabIndex = 2
        '
        'tpgFunmatsughata
        '
        Me.tpgFunmatsughata.Controls.Add(Me.Grid25)
        Me.tpgFunmatsughata.Location = New System.Drawing.Point(4, 22)
        Me.tpgFunmatsughata.Name = "tpgFunmatsughata"
        Me.tpgFunmatsughata.Size = New System.Drawing.Size(786, 445)
        Me.tpgFunmatsughata.TabIndex = 36
        Me.tpgFunmatsughata.Text = "粉末状"
        Me.tpgFunmatsughata.UseVisualStyleBackColor = True
        '
        'Grid25
        '
        Me.Grid25.AutoSizeColumnsMode = System.Windows.Forms.DataGridViewAutoSizeColumnsMode.Fill
        Me.Grid25.ColumnHeadersBorderStyle = System.Windows.Forms.DataGridViewHeaderBorderStyle.[Single]
        DataGridViewCellStyle37.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle37.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle37.Font = New System.Drawing.Font("Meiryo UI", 10.5!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        DataGridViewCellStyle37.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle37.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle37.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle37.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.Grid25.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle37
        Me.Grid25.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.Grid25.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Grid25.EnableHeadersVisualStyles = False
        Me.Grid25.Location = New System.Drawing.Point(0, 0)
        Me.Grid25.Name = "dgvFunmatsughata"
        Me.Grid25.RowTemplate.Height = 23
        Me.Grid25.Size = New System.Drawing.Size(786, 445)
        Me.Grid25.TabIndex = 2
        '
        'tpgKongo
        '
        Me.tpgKongo.Controls.Add(Me.Grid26)
        Me.tpgKongo.Location = New System.Drawing.Point(4, 22)
        Me.tpgKongo.Name = "tpgKongo"
        Me.tpgKongo.Size = New System.Drawing.Size(786, 445)
        Me.tpgKongo.TabIndex = 37
        Me.tpgKongo.Text = "混合　LtrorKg"
        Me.tpgKongo.UseVisualStyleBackColor = True
        '
        'Grid26
        '
        Me.Grid26.AutoSizeColumnsMode = System.Windows.Forms.DataGridViewAutoSizeColumnsMode.Fill
        Me.Grid26.ColumnHeadersBorderStyle = System.Windows.Forms.DataGridViewHeaderBorderStyle.[Single]
        DataGridViewCellStyle38.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle38.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle38.Font = New System.Drawing.Font("Meiryo UI", 10.5!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        DataGridViewCellStyle38.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle38.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle38.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle38.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.Grid26.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle38
        Me.Grid26.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.Grid26.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Grid26.EnableHeadersVisualStyles = False
        Me.Grid26.Location = New System.Drawing.Point(0, 0)
        Me.Grid26.Name = "dgvKongo"
        Me.Grid26.RowTemplate.Height = 23
        Me.Grid26.Size = New System.Drawing.Size(786, 445)
        Me.Grid26.TabIndex = 2
        '
        'tpgRyushi
        '
        Me.tpgRyushi.Controls.Add(Me.Grid27)
        Me.tpgRyushi.Location = New System.Drawing.Point(4, 22)
        Me.tpgRyushi.Name = "tpgRyushi"
        Me.tpgRyushi.Size = New System.Drawing.Size(786, 445)
        Me.tpgRyushi.TabIndex = 38
        Me.tpgRyushi.Text = "粒子状"
        Me.tpgRyushi.UseVisualStyleBackColor = True
        '
        'Grid27
        '
        Me.Grid27.AutoSizeColumnsMode = System.Windows.Forms.DataGridViewAutoSizeColumnsMode.Fill
        Me.Grid27.ColumnHeadersBorderStyle = System.Windows.Forms.DataGridViewHeaderBorderStyle.[Single]
        DataGridViewCellStyle39.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle39.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle39.Font = New System.Drawing.Font("Meiryo UI", 10.5!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        DataGridViewCellStyle39.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle39.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle39.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle39.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.Grid27.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle39
        Me.Grid27.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.Grid27.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Grid27.EnableHeadersVisualStyles = False
        Me.Grid27.Location = New System.Drawing.Point(0, 0)
        Me.Grid27.Name = "dgvRyushi"
        Me.Grid27.RowTemplate.Height = 23
        Me.Grid27.Size = New System.Drawing.Size(786, 445)
        Me.Grid27.TabIndex = 2
        '
        'tpgTaisho
        '
        Me.tpgTaisho.Controls.Add(Me.Grid28)
        Me.tpgTaisho.Location = New System.Drawing.Point(4, 22)
        Me.tpgTaisho.Name = "tpgTaisho"
        Me.tpgTaisho.Size = New System.Drawing.Size(786, 445)
        Me.tpgTaisho.TabIndex = 39
        Me.tpgTaisho.Text = "対象"
        Me.tpgTaisho.UseVisualStyleBackColor = True
        '
        'Grid28
        '
        Me.Grid28.AutoSizeColumnsMode = System.Windows.Forms.DataGridViewAutoSizeColumnsMode.Fill
        Me.Grid28.ColumnHeadersBorderStyle = System.Windows.Forms.DataGridViewHeaderBorderStyle.[Single]
        DataGridViewCellStyle40.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle40.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle40.Font = New System.Drawing.Font("Meiryo UI", 10.5!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        DataGridViewCellStyle40.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle40.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle40.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle40.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.Grid28.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle40
        Me.Grid28.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.Grid28.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Grid28.EnableHeadersVisualStyles = False
        Me.Grid28.Location = New System.Drawing.Point(0, 0)
        Me.Grid28.Name = "dgvTaisho"
        Me.Grid28.RowTemplate.Height = 23
        Me.Grid28.Size = New System.Drawing.Size(786, 445)
        Me.Grid28.TabIndex = 2
        '
        'tpgTsushabunrui
        '
        Me.tpgTsushabunrui.Controls.Add(Me.Grid29)
        Me.tpgTsushabunrui.Location = New System.Drawing.Point(4, 22)
        Me.tpgTsushabunrui.Name = "tpgTsushabunrui"
        Me.tpgTsushabunrui.Size = New System.Drawing.Size(786, 445)
        Me.tpgTsushabunrui.TabIndex = 40
        Me.tpgTsushabunrui.Text = "通車分類"
        Me.tpgTsushabunrui.UseVisualStyleBackColor = True
        '
        'Grid29
        '
        Me.Grid29.AutoSizeColumnsMode = System.Windows.Forms.DataGridViewAutoSizeColumnsMode.Fill
        Me.Grid29.ColumnHeadersBorderStyle = System.Windows.Forms.DataGridViewHeaderBorderStyle.[Single]
        DataGridViewCellStyle41.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle41.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle41.Font = New System.Drawing.Font("Meiryo UI", 10.5!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        DataGridViewCellStyle41.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle41.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle41.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle41.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.Grid29.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle41
        Me.Grid29.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.Grid29.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Grid29.EnableHeadersVisualStyles = False
        Me.Grid29.Location = New System.Drawing.Point(0, 0)
        Me.Grid29.Name = "dgvTsushabunrui"
        Me.Grid29.RowTemplate.Height = 23
        Me.Grid29.Size = New System.Drawing.Size(786, 445)
        Me.Grid29.TabIndex = 2
        '
        'tpgUsage
        '
        Me.tpgUsage.Controls.Add(Me.Grid30)
        Me.tpgUsage.Location = New System.Drawing.Point(4, 22)
        Me.tpgUsage.Name = "tpgUsage"
        Me.tpgUsage.Size = New System.Drawing.Size(786, 445)
        Me.tpgUsage.TabIndex = 41
        Me.tpgUsage.Text = "用途"
        Me.tpgUsage.UseVisualStyleBackColor = True
        '
        'Grid30
        '
        Me.Grid30.AutoSizeColumnsMode = System.Windows.Forms.DataGridViewAutoSizeColumnsMode.Fill
        Me.Grid30.ColumnHeadersBorderStyle = System.Windows.Forms.DataGridViewHeaderBorderStyle.[Single]
        DataGridViewCellStyle42.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle42.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle42.Font = New System.Drawing.Font("Meiryo UI", 10.5!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        DataGridViewCellStyle42.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle42.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle42.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle42.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.Grid30.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle42
        Me.Grid30.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.Grid30.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Grid30.EnableHeadersVisualStyles = False
        Me.Grid30.Location = New System.Drawing.Point(0, 0)
        Me.Grid30.Name = "dgvUsage"
        Me.Grid30.RowTemplate.Height = 23
        Me.Grid30.Size = New System.Drawing.Size(786, 445)
        Me.Grid30.TabIndex = 2
        '
        'tpgKikaku
        '
        Me.tpgKikaku.Controls.Add(Me.Grid31)
        Me.tpgKikaku.Location = New System.Drawing.Point(4, 22)
        Me.tpgKikaku.Name = "tpgKikaku"
        Me.tpgKikaku.Size = New System.Drawing.Size(786, 445)
        Me.tpgKikaku.TabIndex = 42
        Me.tpgKikaku.Text = "規格"
        Me.tpgKikaku.UseVisualStyleBackColor = True
        '
        'Grid31
        '
        Me.Grid31.AutoSizeColumnsMode = System.Windows.Forms.DataGridViewAutoSizeColumnsMode.Fill
        Me.Grid31.ColumnHeadersBorderStyle = System.Windows.Forms.DataGridViewHeaderBorderStyle.[Single]
        DataGridViewCellStyle43.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle43.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle43.Font = New System.Drawing.Font("Meiryo UI", 10.5!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        DataGridViewCellStyle43.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle43.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle43.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle43.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.Grid31.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle43
        Me.Grid31.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.Grid31.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Grid31.EnableHeadersVisualStyles = False
        Me.Grid31.Location = New System.Drawing.Point(0, 0)
        Me.Grid31.Name = "dgvKikaku"
        Me.Grid31.RowTemplate.Height = 23
        Me.Grid31.Size = New System.Drawing.Size(786, 445)
        Me.Grid31.TabIndex = 2
        '
        'tpgIri
        '
        Me.tpgIri.Controls.Add(Me.Grid32)
        Me.tpgIri.Location = New System.Drawing.Point(4, 22)
        Me.tpgIri.Name = "tpgIri"
        Me.tpgIri.Size = New System.Drawing.Size(786, 445)
        Me.tpgIri.TabIndex = 43
        Me.tpgIri.Text = "入り数"
        Me.tpgIri.UseVisualStyleBackColor = True
        '
        'Grid32
        '
        Me.Grid32.AutoSizeColumnsMode = System.Windows.Forms.DataGridViewAutoSizeColumnsMode.Fill
        Me.Grid32.ColumnHeadersBorderStyle = System.Windows.Forms.DataGridViewHeaderBorderStyle.[Single]
        DataGridViewCellStyle44.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle44.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle44.Font = New System.Drawing.Font("Meiryo UI", 10.5!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        DataGridViewCellStyle44.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle44.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle44.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle44.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.Grid32.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle44
        Me.Grid32.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.Grid32.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Grid32.EnableHeadersVisualStyles = False
        Me.Grid32.Location = New System.Drawing.Point(0, 0)
        Me.Grid32.Name = "dgvIri"
        Me.Grid32.RowTemplate.Height = 23
        Me.Grid32.Size = New System.Drawing.Size(786, 445)
        Me.Grid32.TabIndex = 2
        '
        'tpgZaikokisetsu
        '
        Me.tpgZaikokisetsu.Controls.Add(Me.Grid33)
        Me.tpgZaikokisetsu.Location = New System.Drawing.Point(4, 22)
        Me.tpgZaikokisetsu.Name = "tpgZaikokisetsu"
        Me.tpgZaikokisetsu.Size = New System.Drawing.Size(786, 445)
        Me.tpgZaikokisetsu.TabIndex = 44
        Me.tpgZaikokisetsu.Text = "在庫設定"
        Me.tpgZaikokisetsu.UseVisualStyleBackColor = True
        '
        'Grid33
        '
        Me.Grid33.AutoSizeColumnsMode = System.Windows.Forms.DataGridViewAutoSizeColumnsMode.Fill
        Me.Grid33.ColumnHeadersBorderStyle = System.Windows.Forms.DataGridViewHeaderBorderStyle.[Single]
        DataGridViewCellStyle45.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle45.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle45.Font = New System.Drawing.Font("Meiryo UI", 10.5!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        DataGridViewCellStyle45.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle45.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle45.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle45.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.Grid33.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle45
        Me.Grid33.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.Grid33.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Grid33.EnableHeadersVisualStyles = False
        Me.Grid33.Location = New System.Drawing.Point(0, 0)
        Me.Grid33.Name = "dgvZaikokisetsu"
        Me.Grid33.RowTemplate.Height = 23
        Me.Grid33.Size = New System.Drawing.Size(786, 445)
        Me.Grid33.TabIndex = 2
        '
        'tpgYusen
        '
        Me.tpgYusen.Controls.Add(Me.Grid34)
        Me.tpgYusen.Location = New System.Drawing.Point(4, 22)
        Me.tpgYusen.Name = "tpgYusen"
        Me.tpgYusen.Size = New System.Drawing.Size(786, 445)
        Me.tpgYusen.TabIndex = 45
        Me.tpgYusen.Text = "優先"
        Me.tpgYusen.UseVisualStyleBackColor = True
        '
        'Grid34
        '
        Me.Grid34.AutoSizeColumnsMode = System.Windows.Forms.DataGridViewAutoSizeColumnsMode.Fill
        Me.Grid34.ColumnHeadersBorderStyle = System.Windows.Forms.DataGridViewHeaderBorderStyle.[Single]
        DataGridViewCellStyle46.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle46.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle46.Font = New System.Drawing.Font("Meiryo UI", 10.5!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        DataGridViewCellStyle46.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle46.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle46.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle46.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.Grid34.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle46
        Me.Grid34.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.Grid34.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Grid34.EnableHeadersVisualStyles = False
        Me.Grid34.Location = New System.Drawing.Point(0, 0)
        Me.Grid34.Name = "dgvYusen"
        Me.Grid34.RowTemplate.Height = 23
        Me.Grid34.Size = New System.Drawing.Size(786, 445)
        Me.Grid34.TabIndex = 2
        '
        'tpgHinkoku
        '
        Me.tpgHinkoku.Controls.Add(Me.Grid35)
        Me.tpgHinkoku.Location = New System.Drawing.Point(4, 22)
        Me.tpgHinkoku.Name = "tpgHinkoku"
        Me.tpgHinkoku.Size = New System.Drawing.Size(786, 445)
        Me.tpgHinkoku.TabIndex = 46
        Me.tpgHinkoku.Text = "品目（届）"
        Me.tpgHinkoku.UseVisualStyleBackColor = True
        '
        'Grid35
        '
        Me.Grid35.AutoSizeColumnsMode = System.Windows.Forms.DataGridViewAutoSizeColumnsMode.Fill
        Me.Grid35.ColumnHeadersBorderStyle = System.Windows.Forms.DataGridViewHeaderBorderStyle.[Single]
        DataGridViewCellStyle47.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle47.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle47.Font = New System.Drawing.Font("Meiryo UI", 10.5!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        DataGridViewCellStyle47.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle47.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle47.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle47.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.Grid35.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle47
        Me.Grid35.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.Grid35.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Grid35.EnableHeadersVisualStyles = False
        Me.Grid35.Location = New System.Drawing.Point(0, 0)
        Me.Grid35.Name = "dgvHinkoku"
        Me.Grid35.RowTemplate.Height = 23
        Me.Grid35.Size = New System.Drawing.Size(786, 445)
        Me.Grid35.TabIndex = 2
        '
        'tpgOekiminot
        '
        Me.tpgOekiminot.Controls.Add(Me.Grid36)
        Me.tpgOekiminot.Location = New System.Drawing.Point(4, 22)
        Me.tpgOekiminot.Name = "tpgOekiminot"
        Me.tpgOekiminot.Size = New System.Drawing.Size(786, 445)
        Me.tpgOekiminot.TabIndex = 47
        Me.tpgOekiminot.Text = "終期　見通し"
        Me.tpgOekiminot.UseVisualStyleBackColor = True
        '
        'Grid36
        '
        Me.Grid36.AutoSizeColumnsMode = System.Windows.Forms.DataGridViewAutoSizeColumnsMode.Fill
        Me.Grid36.ColumnHeadersBorderStyle = System.Windows.Forms.DataGridViewHeaderBorderStyle.[Single]
        DataGridViewCellStyle48.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle48.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle48.Font = New System.Drawing.Font("Meiryo UI", 10.5!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        DataGridViewCellStyle48.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle48.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle48.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle48.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.Grid36.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle48
        Me.Grid36.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.Grid36.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Grid36.EnableHeadersVisualStyles = False
        Me.Grid36.Location = New System.Drawing.Point(0, 0)
        Me.Grid36.Name = "dgvOekiminot"
        Me.Grid36.RowTemplate.Height = 23
        Me.Grid36.Size = New System.Drawing.Size(786, 445)
        Me.Grid36.TabIndex = 2
        '
        'tpgKoujo
        '
        Me.tpgKoujo.Controls.Add(Me.Grid37)
        Me.tpgKoujo.Location = New System.Drawing.Point(4, 22)
        Me.tpgKoujo.Name = "tpgKoujo"
        Me.tpgKoujo.Size = New System.Drawing.Size(786, 445)
        Me.tpgKoujo.TabIndex = 48
        Me.tpgKoujo.Text = "工場"
        Me.tpgKoujo.UseVisualStyleBackColor = True
        '
        'Grid37
        '
        Me.Grid37.AutoSizeColumnsMode = System.Windows.Forms.DataGridViewAutoSizeColumnsMode.Fill
        Me.Grid37.ColumnHeadersBorderStyle = System.Windows.Forms.DataGridViewHeaderBorderStyle.[Single]
        DataGridViewCellStyle49.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle49.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle49.Font = New System.Drawing.Font("Meiryo UI", 10.5!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        DataGridViewCellStyle49.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle49.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle49.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle49.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.Grid37.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle49
        Me.Grid37.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.Grid37.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Grid37.EnableHeadersVisualStyles = False
        Me.Grid37.Location = New System.Drawing.Point(0, 0)
        Me.Grid37.Name = "dgvKoujo"
        Me.Grid37.RowTemplate.Height = 23
        Me.Grid37.Size = New System.Drawing.Size(786, 445)
        Me.Grid37.TabIndex = 2
        '
        'tpgSyokuchuHinbetsu
        '
        Me.tpgSyokuchuHinbetsu.Controls.Add(Me.Grid38)
        Me.tpgSyokuchuHinbetsu.Location = New System.Drawing.Point(4, 22)
        Me.tpgSyokuchuHinbetsu.Name = "tpgSyokuchuHinbetsu"
        Me.tpgSyokuchuHinbetsu.Size = New System.Drawing.Size(786, 445)
        Me.tpgSyokuchuHinbetsu.TabIndex = 49
        Me.tpgSyokuchuHinbetsu.Text = "食中毒_食品別"
        Me.tpgSyokuchuHinbetsu.UseVisualStyleBackColor = True
        '
        'Grid38
        '
        Me.Grid38.AutoSizeColumnsMode = System.Windows.Forms.DataGridViewAutoSizeColumnsMode.Fill
        Me.Grid38.ColumnHeadersBorderStyle = System.Windows.Forms.DataGridViewHeaderBorderStyle.[Single]
        DataGridViewCellStyle50.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle50.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle50.Font = New System.Drawing.Font("Meiryo UI", 10.5!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        DataGridViewCellStyle50.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle50.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle50.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle50.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.Grid38.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle50
        Me.Grid38.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.Grid38.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Grid38.EnableHeadersVisualStyles = False
        Me.Grid38.Location = New System.Drawing.Point(0, 0)
        Me.Grid38.Name = "dgvSyokuchuHinbetsu"
        Me.Grid38.RowTemplate.Height = 23
        Me.Grid38.Size = New System.Drawing.Size(786, 445)
        Me.Grid38.TabIndex = 2
        '
        'tpgSyokuchuHinmei1
        '
        Me.tpgSyokuchuHinmei1.Controls.Add(Me.Grid39)
        Me.tpgSyokuchuHinmei1.Location = New System.Drawing.Point(4, 22)
        Me.tpgSyokuchuHinmei1.Name = "tpgSyokuchuHinmei1"
        Me.tpgSyokuchuHinmei1.Size = New System.Drawing.Size(786, 445)
        Me.tpgSyokuchuHinmei1.TabIndex = 50
        Me.tpgSyokuchuHinmei1.Text = "食中毒_品名 Ｃ"
        Me.tpgSyokuchuHinmei1.UseVisualStyleBackColor = True
        '
        'Grid39
        '
        Me.Grid39.AutoSizeColumnsMode = System.Windows.Forms.DataGridViewAutoSizeColumnsMode.Fill
        Me.Grid39.ColumnHeadersBorderStyle = System.Windows.Forms.DataGridViewHeaderBorderStyle.[Single]
        DataGridViewCellStyle51.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle51.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle51.Font = New System.Drawing.Font("Meiryo UI", 10.5!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        DataGridViewCellStyle51.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle51.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle51.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle51.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.Grid39.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle51
        Me.Grid39.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.Grid39.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Grid39.EnableHeadersVisualStyles = False
        Me.Grid39.Location = New System.Drawing.Point(0, 0)
        Me.Grid39.Name = "dgvSyokuchuHinmei1"
        Me.Grid39.RowTemplate.Height = 23
        Me.Grid39.Size = New System.Drawing.Size(786, 445)
        Me.Grid39.TabIndex = 2
        '
        'tpgSyokuchuHinmei2
        '
        Me.tpgSyokuchuHinmei2.Controls.Add(Me.Grid40)
        Me.tpgSyokuchuHinmei2.Location = New System.Drawing.Point(4, 22)
        Me.tpgSyokuchuHinmei2.Name = "tpgSyokuchuHinmei2"
        Me.tpgSyokuchuHinmei2.Size = New System.Drawing.Size(786, 445)
        Me.tpgSyokuchuHinmei2.TabIndex = 51
        Me.tpgSyokuchuHinmei2.Text = "食中毒_品名 Ｃ"
        Me.tpgSyokuchuHinmei2.UseVisualStyleBackColor = True
        '
        'Grid40
        '
        Me.Grid40.AutoSizeColumnsMode = System.Windows.Forms.DataGridViewAutoSizeColumnsMode.Fill
        Me.Grid40.ColumnHeadersBorderStyle = System.Windows.Forms.DataGridViewHeaderBorderStyle.[Single]
        DataGridViewCellStyle52.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle52.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle52.Font = New System.Drawing.Font("Meiryo UI", 10.5!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        DataGridViewCellStyle52.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle52.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle52.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle52.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.Grid40.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle52
        Me.Grid40.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.Grid40.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Grid40.EnableHeadersVisualStyles = False
        Me.Grid40.Location = New System.Drawing.Point(0, 0)
        Me.Grid40.Name = "dgvSyokuchuHinmei2"
        Me.Grid40.RowTemplate.Height = 23
        Me.Grid40.Size = New System.Drawing.Size(786, 445)
        Me.Grid40.TabIndex = 2
        '
        'tpgSyokuchuHinmei3
        '
        Me.tpgSyokuchuHinmei3.Controls.Add(Me.Grid41)
        Me.tpgSyokuchuHinmei3.Location = New System.Drawing.Point(4, 22)
        Me.tpgSyokuchuHinmei3.Name = "tpgSyokuchuHinmei3"
        Me.tpgSyokuchuHinmei3.Size = New System.Drawing.Size(786, 445)
        Me.tpgSyokuchuHinmei3.TabIndex = 52
        Me.tpgSyokuchuHinmei3.Text = "食中毒_品名 Ｃ"
        Me.tpgSyokuchuHinmei3.UseVisualStyleBackColor = True
        '
        'Grid41
        '
        Me.Grid41.AutoSizeColumnsMode = System.Windows.Forms.DataGridViewAutoSizeColumnsMode.Fill
        Me.Grid41.ColumnHeadersBorderStyle = System.Windows.Forms.DataGridViewHeaderBorderStyle.[Single]
        DataGridViewCellStyle53.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle53.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle53.Font = New System.Drawing.Font("Meiryo UI", 10.5!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        DataGridViewCellStyle53.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle53.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle53.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle53.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.Grid41.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle53
        Me.Grid41.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.Grid41.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Grid41.EnableHeadersVisualStyles = False
        Me.Grid41.Location = New System.Drawing.Point(0, 0)
        Me.Grid41.Name = "dgvSyokuchuHinmei3"
        Me.Grid41.RowTemplate.Height = 23
        Me.Grid41.Size = New System.Drawing.Size(786, 445)
        Me.Grid41.TabIndex = 2
        '
        'tpgSyokuchuKanribango
        '
        Me.tpgSyokuchuKanribango.Controls.Add(Me.Grid42)
        Me.tpgSyokuchuKanribango.Location = New System.Drawing.Point(4, 22)
        Me.tpgSyokuchuKanribango.Name = "tpgSyokuchuKanribango"
        Me.tpgSyokuchuKanribango.Size = New System.Drawing.Size(786, 445)
        Me.tpgSyokuchuKanribango.TabIndex = 53
        Me.tpgSyokuchuKanribango.Text = "食中毒_管理No"
        Me.tpgSyokuchuKanribango.UseVisualStyleBackColor = True
        '
        'Grid42
        '
        Me.Grid42.AutoSizeColumnsMode = System.Windows.Forms.DataGridViewAutoSizeColumnsMode.Fill
        Me.Grid42.ColumnHeadersBorderStyle = System.Windows.Forms.DataGridViewHeaderBorderStyle.[Single]
        DataGridViewCellStyle54.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle54.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle54.Font = New System.Drawing.Font("Meiryo UI", 10.5!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        DataGridViewCellStyle54.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle54.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle54.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle54.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.Grid42.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle54
        Me.Grid42.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.Grid42.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Grid42.EnableHeadersVisualStyles = False
        Me.Grid42.Location = New System.Drawing.Point(0, 0)
        Me.Grid42.Name = "dgvSyokuchuKanribango"
        Me.Grid42.RowTemplate.Height = 23
        Me.Grid42.Size = New System.Drawing.Size(786, 445)
        Me.Grid42.TabIndex = 2
        '
        'tpgSyokuchuTaniyunyurya
        '
        Me.tpgSyokuchuTaniyunyurya.Controls.Add(Me.Grid43)
        Me.tpgSyokuchuTaniyunyurya.Location = New System.Drawing.Point(4, 22)
        Me.tpgSyokuchuTaniyunyurya.Name = "tpgSyokuchuTaniyunyurya"
        Me.tpgSyokuchuTaniyunyurya.Size = New System.Drawing.Size(786, 445)
        Me.tpgSyokuchuTaniyunyurya.TabIndex = 54
        Me.tpgSyokuchuTaniyunyurya.Text = "食中毒_単位搬入量"
        Me.tpgSyokuchuTaniyunyurya.UseVisualStyleBackColor = True
        '
        'Grid43
        '
        Me.Grid43.AutoSizeColumnsMode = System.Windows.Forms.DataGridViewAutoSizeColumnsMode.Fill
        Me.Grid43.ColumnHeadersBorderStyle = System.Windows.Forms.DataGridViewHeaderBorderStyle.[Single]
        DataGridViewCellStyle55.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle55.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle55.Font = New System.Drawing.Font("Meiryo UI", 10.5!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        DataGridViewCellStyle55.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle55.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle55.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle55.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.Grid43.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle55
        Me.Grid43.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.Grid43.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Grid43.EnableHeadersVisualStyles = False
        Me.Grid43.Location = New System.Drawing.Point(0, 0)
        Me.Grid43.Name = "dgvSyokuchuTaniyunyurya"
        Me.Grid43.RowTemplate.Height = 23
        Me.Grid43.Size = New System.Drawing.Size(786, 445)
        Me.Grid43.TabIndex = 2
        '
        'tpgChanen
        '
        Me.tpgChanen.Controls.Add(Me.Grid44)
        Me.tpgChanen.Location = New System.Drawing.Point(4, 22)
        Me.tpgChanen.Name = "tpgChanen"
        Me.tpgChanen.Size = New System.Drawing.Size(786, 445)
        Me.tpgChanen.TabIndex = 55
        Me.tpgChanen.Text = "茶葉"
        Me.tpgChanen.UseVisualStyleBackColor = True
        '
        'Grid44
        '
        Me.Grid44.AutoSizeColumnsMode = System.Windows.Forms.DataGridViewAutoSizeColumnsMode.Fill
        Me.Grid44.ColumnHeadersBorderStyle = System.Windows.Forms.DataGridViewHeaderBorderStyle.[Single]
        DataGridViewCellStyle56.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle56.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle56.Font = New System.Drawing.Font("Meiryo UI", 10.5!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        DataGridViewCellStyle56.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle56.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle56.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle56.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.Grid44.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle56
        Me.Grid44.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.Grid44.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Grid44.EnableHeadersVisualStyles = False
        Me.Grid44.Location = New System.Drawing.Point(0, 0)
        Me.Grid44.Name = "dgvChanen"
        Me.Grid44.RowTemplate.Height = 23
        Me.Grid44.Size = New System.Drawing.Size(786, 445)
        Me.Grid44.TabIndex = 2
        '
        'tpgE0
        '
        Me.tpgE0.Controls.Add(Me.Grid45)
        Me.tpgE0.Location = New System.Drawing.Point(4, 22)
        Me.tpgE0.Name = "tpgE0"
        Me.tpgE0.Size = New System.Drawing.Size(786, 445)
        Me.tpgE0.TabIndex = 56
        Me.tpgE0.Text = "E0"
        Me.tpgE0.UseVisualStyleBackColor = True
        '
        'Grid45
        '
        Me.Grid45.AutoSizeColumnsMode = System.Windows.Forms.DataGridViewAutoSizeColumnsMode.Fill
        Me.Grid45.ColumnHeadersBorderStyle = System.Windows.Forms.DataGridViewHeaderBorderStyle.[Single]
        DataGridViewCellStyle57.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle57.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle57.Font = New System.Drawing.Font("Meiryo UI", 10.5!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        DataGridViewCellStyle57.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle57.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle57.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle57.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.Grid45.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle57
        Me.Grid45.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.Grid45.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Grid45.EnableHeadersVisualStyles = False
        Me.Grid45.Location = New System.Drawing.Point(0, 0)
        Me.Grid45.Name = "dgvE0"
        Me.Grid45.RowTemplate.Height = 23
        Me.Grid45.Size = New System.Drawing.Size(786, 445)
        Me.Grid45.TabIndex = 2
        '
        'tpgE1
        '
        Me.tpgE1.Controls.Add(Me.Grid46)
        Me.tpgE1.Location = New System.Drawing.Point(4, 22)
        Me.tpgE1.Name = "tpgE1"
        Me.tpgE1.Size = New System.Drawing.Size(786, 445)
        Me.tpgE1.TabIndex = 57
        Me.tpgE1.Text = "E1"
        Me.tpgE1.UseVisualStyleBackColor = True
        '
        'Grid46
        '
        Me.Grid46.AutoSizeColumnsMode = System.Windows.Forms.DataGridViewAutoSizeColumnsMode.Fill
        Me.Grid46.ColumnHeadersBorderStyle = System.Windows.Forms.DataGridViewHeaderBorderStyle.[Single]
        DataGridViewCellStyle58.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle58.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle58.Font = New System.Drawing.Font("Meiryo UI", 10.5!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        DataGridViewCellStyle58.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle58.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle58.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle58.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.Grid46.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle58
        Me.Grid46.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.Grid46.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Grid46.EnableHeadersVisualStyles = False
        Me.Grid46.Location = New System.Drawing.Point(0, 0)
        Me.Grid46.Name = "dgvE1"
        Me.Grid46.RowTemplate.Height = 23
        Me.Grid46.Size = New System.Drawing.Size(786, 445)
        Me.Grid46.TabIndex = 2
        '
        'TabPage59
        '
        Me.TabPage59.Controls.Add(Me.Grid47)
        Me.TabPage59.Location = New System.Drawing.Point(4, 22)
        Me.TabPage59.Name = "TabPage59"
        Me.TabPage59.Size = New System.Drawing.Size(786, 445)
        Me.TabPage59.TabIndex = 58
        Me.TabPage59.Text = "TabPage59"
        Me.TabPage59.UseVisualStyleBackColor = True
        '
        'Grid47
        '
        Me.Grid47.AutoSizeColumnsMode = System.Windows.Forms.DataGridViewAutoSizeColumnsMode.Fill
        Me.Grid47.ColumnHeadersBorderStyle = System.Windows.Forms.DataGridViewHeaderBorderStyle.[Single]
        DataGridViewCellStyle59.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle59.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle59.Font = New System.Drawing.Font("Meiryo UI", 10.5!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        DataGridViewCellStyle59.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle59.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle59.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle59.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.Grid47.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle59
        Me.Grid47.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.Grid47.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Grid47.EnableHeadersVisualStyles = False
        Me.Grid47.Location = New System.Drawing.Point(0, 0)
        Me.Grid47.Name = "Grid47"
        Me.Grid47.RowTemplate.Height = 23
        Me.Grid47.Size = New System.Drawing.Size(786, 445)
        Me.Grid47.TabIndex = 2
        '
        'TabPage60
        '
        Me.TabPage60.Controls.Add(Me.Grid48)
        Me.TabPage60.Location = New System.Drawing.Point(4, 22)
        Me.TabPage60.Name = "TabPage60"
        Me.TabPage60.Size = New System.Drawing.Size(786, 445)
        Me.TabPage60.TabIndex = 59
        Me.TabPage60.Text = "TabPage60"
        Me.TabPage60.UseVisualStyleBackColor = True
        '
        'Grid48
        '
        Me.Grid48.AutoSizeColumnsMode = System.Windows.Forms.DataGridViewAutoSizeColumnsMode.Fill
        Me.Grid48.ColumnHeadersBorderStyle = System.Windows.Forms.DataGridViewHeaderBorderStyle.[Single]
        DataGridViewCellStyle60.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle60.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle60.Font = New System.Drawing.Font("Meiryo UI", 10.5!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        DataGridViewCellStyle60.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle60.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle60.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle60.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.Grid48.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle60
        Me.Grid48.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.Grid48.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Grid48.EnableHeadersVisualStyles = False
        Me.Grid48.Location = New System.Drawing.Point(0, 0)
        Me.Grid48.Name = "Grid48"
        Me.Grid48.RowTemplate.Height = 23
        Me.Grid48.Size = New System.Drawing.Size(786, 445)
        Me.Grid48.TabIndex = 2
        '
        'TabPage61
        '
        Me.TabPage61.Controls.Add(Me.Grid49)
        Me.TabPage61.Location = New System.Drawing.Point(4, 22)
        Me.TabPage61.Name = "TabPage61"
        Me.TabPage61.Size = New System.Drawing.Size(786, 445)
        Me.TabPage61.TabIndex = 60
        Me.TabPage61.Text = "TabPage61"
        Me.TabPage61.UseVisualStyleBackColor = True
        '
        'Grid49
        '
        Me.Grid49.AutoSizeColumnsMode = System.Windows.Forms.DataGridViewAutoSizeColumnsMode.Fill
        Me.Grid49.ColumnHeadersBorderStyle = System.Windows.Forms.DataGridViewHeaderBorderStyle.[Single]
        DataGridViewCellStyle61.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle61.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle61.Font = New System.Drawing.Font("Meiryo UI", 10.5!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        DataGridViewCellStyle61.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle61.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle61.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle61.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.Grid49.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle61
        Me.Grid49.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.Grid49.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Grid49.EnableHeadersVisualStyles = False
        Me.Grid49.Location = New System.Drawing.Point(0, 0)
        Me.Grid49.Name = "Grid49"
        Me.Grid49.RowTemplate.Height = 23
        Me.Grid49.Size = New System.Drawing.Size(786, 445)
        Me.Grid49.TabIndex = 2
        '
        'CaptionLabel
        '
        Me.CaptionLabel.AutoSize = True
        Me.CaptionLabel.BackColor = System.Drawing.SystemColors.Highlight
        Me.CaptionLabel.Dock = System.Windows.Forms.DockStyle.Fill
        Me.CaptionLabel.Font = New System.Drawing.Font("Meiryo UI", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.CaptionLabel.Location = New System.Drawing.Point(269, 570)
        Me.CaptionLabel.Name = "lblEdit"
        Me.CaptionLabel.Size = New System.Drawing.Size(260, 23)
        Me.CaptionLabel.TabIndex = 7
        Me.CaptionLabel.Text = "＊＊＊  編集中  ＊＊＊"
        Me.CaptionLabel.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.CaptionLabel.Visible = False
        '
        'DataBrowserForm
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 12.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(800, 593)
        Me.Controls.Add(Me.tlpManage)
        Me.Icon = CType(ComponentResourceManager.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Name = "マスタ管理"
        Me.Text = "マスタ管理"
        Me.tlpManage.ResumeLayout(False)
        Me.tlpManage.PerformLayout()
        Me.pnlList.ResumeLayout(False)
        Me.pnlList.PerformLayout()
        Me.tbcList.ResumeLayout(False)
        Me.tpgTani.ResumeLayout(False)
        CType(Me.dgvTani, System.ComponentModel.ISupportInitialize).EndInit()
        Me.tpgMaker.ResumeLayout(False)
        CType(Me.dgvMaker, System.ComponentModel.ISupportInitialize).EndInit()
        Me.tpgHinshu.ResumeLayout(False)
        CType(Me.dgvHinshu, System.ComponentModel.ISupportInitialize).EndInit()
        Me.tpgShikibetsu.ResumeLayout(False)
        CType(Me.dgvShikibetsu, System.ComponentModel.ISupportInitialize).EndInit()
        Me.tpgKomoku.ResumeLayout(False)
        CType(Me.dgvKomoku, System.ComponentModel.ISupportInitialize).EndInit()
        Me.tpgTaishoshamei.ResumeLayout(False)
        CType(Me.dgvTaishoshamei, System.ComponentModel.ISupportInitialize).EndInit()
        Me.tpgTaishoshakubun.ResumeLayout(False)
        CType(Me.dgvTaishoshakubun, System.ComponentModel.ISupportInitialize).EndInit()
        Me.tpgChikunumb.ResumeLayout(False)
        CType(Me.dgvChikunumb, System.ComponentModel.ISupportInitialize).EndInit()
        Me.tpgShishagetsu.ResumeLayout(False)
        CType(Me.dgvShishagetsu, System.ComponentModel.ISupportInitialize).EndInit()
        Me.tpgShokubutsu.ResumeLayout(False)
        CType(Me.dgvShokubutsu, System.ComponentModel.ISupportInitialize).EndInit()
        Me.tpgKanri.ResumeLayout(False)
        CType(Me.dgvKanri, System.ComponentModel.ISupportInitialize).EndInit()
        Me.tpgLotno.ResumeLayout(False)
        CType(Me.dgvLotno, System.ComponentModel.ISupportInitialize).EndInit()
        Me.tpgGenryoshubetsu.ResumeLayout(False)
        CType(Me.Grid01, System.ComponentModel.ISupportInitialize).EndInit()
        Me.tpgKankatsu.ResumeLayout(False)
        CType(Me.Grid02, System.ComponentModel.ISupportInitialize).EndInit()
        Me.tpgNebari.ResumeLayout(False)
        CType(Me.Grid03, System.ComponentModel.ISupportInitialize).EndInit()
        Me.tpgNoshu1.ResumeLayout(False)
        CType(Me.Grid04, System.ComponentModel.ISupportInitialize).EndInit()
        Me.tpgNoshu2.ResumeLayout(False)
        CType(Me.Grid05, System.ComponentModel.ISupportInitialize).EndInit()
        Me.tpgNoshu3.ResumeLayout(False)
        CType(Me.Grid06, System.ComponentModel.ISupportInitialize).EndInit()
        Me.tpgNoshu4.ResumeLayout(False)
        CType(Me.Grid07, System.ComponentModel.ISupportInitialize).EndInit()
        Me.tpgZairyo.ResumeLayout(False)
        CType(Me.Grid08, System.ComponentModel.ISupportInitialize).EndInit()
        Me.tpgUnit.ResumeLayout(False)
        CType(Me.Grid09, System.ComponentModel.ISupportInitialize).EndInit()
        Me.tpgZaiko.ResumeLayout(False)
        CType(Me.Grid10, System.ComponentModel.ISupportInitialize).EndInit()
        Me.tpgKen.ResumeLayout(False)
        CType(Me.Grid11, System.ComponentModel.ISupportInitialize).EndInit()
        Me.tpgShi.ResumeLayout(False)
        CType(Me.Grid12, System.ComponentModel.ISupportInitialize).EndInit()
        Me.tpgJusho1.ResumeLayout(False)
        CType(Me.Grid13, System.ComponentModel.ISupportInitialize).EndInit()
        Me.tpgJusho2.ResumeLayout(False)
        CType(Me.Grid14, System.ComponentModel.ISupportInitialize).EndInit()
        Me.tpgJyunin.ResumeLayout(False)
        CType(Me.Grid15, System.ComponentModel.ISupportInitialize).EndInit()
        Me.tpgHoshasen.ResumeLayout(False)
        CType(Me.Grid16, System.ComponentModel.ISupportInitialize).EndInit()
        Me.tpgKagakushishitsu.ResumeLayout(False)
        CType(Me.Grid17, System.ComponentModel.ISupportInitialize).EndInit()
        Me.tpgMitsudo.ResumeLayout(False)
        CType(Me.Grid18, System.ComponentModel.ISupportInitialize).EndInit()
        Me.tpgInchiki.ResumeLayout(False)
        CType(Me.Grid19, System.ComponentModel.ISupportInitialize).EndInit()
        Me.tpgBatch.ResumeLayout(False)
        CType(Me.Grid20, System.ComponentModel.ISupportInitialize).EndInit()
        Me.tpgMachi.ResumeLayout(False)
        CType(Me.Grid21, System.ComponentModel.ISupportInitialize).EndInit()
        Me.tpgKagakubutsu.ResumeLayout(False)
        CType(Me.Grid22, System.ComponentModel.ISupportInitialize).EndInit()
        Me.tpgKachishiki.ResumeLayout(False)
        CType(Me.Grid23, System.ComponentModel.ISupportInitialize).EndInit()
        Me.tpgKani.ResumeLayout(False)
        CType(Me.Grid24, System.ComponentModel.ISupportInitialize).EndInit()
        Me.tpgFunmatsughata.ResumeLayout(False)
        CType(Me.Grid25, System.ComponentModel.ISupportInitialize).EndInit()
        Me.tpgKongo.ResumeLayout(False)
        CType(Me.Grid26, System.ComponentModel.ISupportInitialize).EndInit()
        Me.tpgRyushi.ResumeLayout(False)
        CType(Me.Grid27, System.ComponentModel.ISupportInitialize).EndInit()
        Me.tpgTaisho.ResumeLayout(False)
        CType(Me.Grid28, System.ComponentModel.ISupportInitialize).EndInit()
        Me.tpgTsushabunrui.ResumeLayout(False)
        CType(Me.Grid29, System.ComponentModel.ISupportInitialize).EndInit()
        Me.tpgUsage.ResumeLayout(False)
        CType(Me.Grid30, System.ComponentModel.ISupportInitialize).EndInit()
        Me.tpgKikaku.ResumeLayout(False)
        CType(Me.Grid31, System.ComponentModel.ISupportInitialize).EndInit()
        Me.tpgIri.ResumeLayout(False)
        CType(Me.Grid32, System.ComponentModel.ISupportInitialize).EndInit()
        Me.tpgZaikokisetsu.ResumeLayout(False)
        CType(Me.Grid33, System.ComponentModel.ISupportInitialize).EndInit()
        Me.tpgYusen.ResumeLayout(False)
        CType(Me.Grid34, System.ComponentModel.ISupportInitialize).EndInit()
        Me.tpgHinkoku.ResumeLayout(False)
        CType(Me.Grid35, System.ComponentModel.ISupportInitialize).EndInit()
        Me.tpgOekiminot.ResumeLayout(False)
        CType(Me.Grid36, System.ComponentModel.ISupportInitialize).EndInit()
        Me.tpgKoujo.ResumeLayout(False)
        CType(Me.Grid37, System.ComponentModel.ISupportInitialize).EndInit()
        Me.tpgSyokuchuHinbetsu.ResumeLayout(False)
        CType(Me.Grid38, System.ComponentModel.ISupportInitialize).EndInit()
        Me.tpgSyokuchuHinmei1.ResumeLayout(False)
        CType(Me.Grid39, System.ComponentModel.ISupportInitialize).EndInit()
        Me.tpgSyokuchuHinmei2.ResumeLayout(False)
        CType(Me.Grid40, System.ComponentModel.ISupportInitialize).EndInit()
        Me.tpgSyokuchuHinmei3.ResumeLayout(False)
        CType(Me.Grid41, System.ComponentModel.ISupportInitialize).EndInit()
        Me.tpgSyokuchuKanribango.ResumeLayout(False)
        CType(Me.Grid42, System.ComponentModel.ISupportInitialize).EndInit()
        Me.tpgSyokuchuTaniyunyurya.ResumeLayout(False)
        CType(Me.Grid43, System.ComponentModel.ISupportInitialize).EndInit()
        Me.tpgChanen.ResumeLayout(False)
        CType(Me.Grid44, System.ComponentModel.ISupportInitialize).EndInit()
        Me.tpgE0.ResumeLayout(False)
        CType(Me.Grid45, System.ComponentModel.ISupportInitialize).EndInit()
        Me.tpgE1.ResumeLayout(False)
        CType(Me.Grid46, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TabPage59.ResumeLayout(False)
        CType(Me.Grid47, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TabPage60.ResumeLayout(False)
        CType(Me.Grid48, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TabPage61.ResumeLayout(False)
        CType(Me.Grid49, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub

End Class
