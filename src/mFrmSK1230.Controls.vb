Partial Class mFrmSK1230
    Inherits System.Windows.Forms.Form

    Friend WithEvents CntFP As cntFkeyPanel.cntFkeyPanel
    Private WithEvents txtKISETU As NnsTextBox.NnsTextBox
    Friend WithEvents lblKISETU As System.Windows.Forms.Label
    Private WithEvents txtKISETU_NM As NnsTextBox.NnsTextBox
    Friend WithEvents lblMemo1 As System.Windows.Forms.Label
    Friend WithEvents CntHP As cntHaedPanel.cntHeadPanel
    Friend WithEvents lbl処理区分 As System.Windows.Forms.Label

    Public Sub New()
        ' VB array bounds are upper indexes, so 18 makes the arrays built from it hold 19 slots, 0
        ' through 18; the item-data array and the three control arrays below stay the same length
        ' only while they are all sized from this field.
        mintMax_項目 = 18
        mudt項目Data = New 項目(mintMax_項目) {}
        ' Holds 51 flags, indexes 0 through 50, with a length fixed separately from mintMax_項目.
        mbln有効 = New Boolean(50) {}
        mDBTable = New System.Data.DataTable
        ' The path starts with a backslash and has no drive or root folder, so it names a file
        ' only once something combines it with a base folder.
        mstr画面定義_File = "\INI\SK1230_品番マスタメンテ.xml"
        ' On runtimes that need code-page encodings registered, such as .NET Core and later, this
        ' call throws unless a provider has been registered first.
        Shift_JIS = System.Text.Encoding.GetEncoding("Shift_JIS")
        mXml画面定義 = New XmlData
        ' The serializer is built for XmlData, the same type as mXml画面定義, so an object it reads
        ' from XML can be stored in that field.
        serializer = New System.Xml.Serialization.XmlSerializer(GetType(XmlData))
        ' The two text-box arrays and the label array start with every slot Nothing; creating the
        ' arrays makes no controls.
        cntTextBox = New NnsTextBox.NnsTextBox(mintMax_項目) {}
        cntTextBox2 = New NnsTextBox.NnsTextBox(mintMax_項目) {}
        cntlbl = New System.Windows.Forms.Label(mintMax_項目) {}
        ' Holds 25 flags, indexes 0 through 24.
        Fkey = New Boolean(24) {}
        ' This control and the label on the next line are not added to any Controls collection
        ' here, so they are not shown on the form until something places them.
        mconCONTROL = New System.Windows.Forms.Control
        ' This is a separate Label object from lbl処理区分, which InitializeComponent sets up.
        mlbl処理区分 = New System.Windows.Forms.Label
        InitializeComponent()
    End Sub

    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Private WithEvents txtMAKER_NM As NnsTextBox.NnsTextBox
    Friend WithEvents lblMaker As System.Windows.Forms.Label
    Private WithEvents txtMAKER As NnsTextBox.NnsTextBox
    Private WithEvents txtHINBAN As NnsTextBox.NnsTextBox
    Friend WithEvents lblHinban As System.Windows.Forms.Label
    Private WithEvents txtITEM_NM As NnsTextBox.NnsTextBox
    Friend WithEvents lblITEM As System.Windows.Forms.Label
    Private WithEvents txtITEM As NnsTextBox.NnsTextBox
    Private WithEvents txtHINKUBN_NM As NnsTextBox.NnsTextBox
    Friend WithEvents lblHINKUBN As System.Windows.Forms.Label
    Private WithEvents txtHINKUBN As NnsTextBox.NnsTextBox
    Private WithEvents txtKIKAKCD1_NM As NnsTextBox.NnsTextBox
    Friend WithEvents lblKIKAKCD1 As System.Windows.Forms.Label
    Private WithEvents txtKIKAKCD1 As NnsTextBox.NnsTextBox
    Private WithEvents txtKIKAKCD2_NM As NnsTextBox.NnsTextBox
    Friend WithEvents lblKIKAKCD2 As System.Windows.Forms.Label
    Private WithEvents txtKIKAKCD2 As NnsTextBox.NnsTextBox
    Private WithEvents txtKIKAKCD3_NM As NnsTextBox.NnsTextBox
    Friend WithEvents lblKIKAKCD3 As System.Windows.Forms.Label
    Private WithEvents txtKIKAKCD3 As NnsTextBox.NnsTextBox
    Private WithEvents txtKIKAKCD4_NM As NnsTextBox.NnsTextBox
    Friend WithEvents lblKIKAKCD4 As System.Windows.Forms.Label
    Private WithEvents txtKIKAKCD4 As NnsTextBox.NnsTextBox
    Private WithEvents txtKIKAKCD5_NM As NnsTextBox.NnsTextBox
    Friend WithEvents lblKIKAKCD5 As System.Windows.Forms.Label
    Private WithEvents txtKIKAKCD5 As NnsTextBox.NnsTextBox
    Private WithEvents txtKIKAKCD6_NM As NnsTextBox.NnsTextBox
    Friend WithEvents lblKIKAKCD6 As System.Windows.Forms.Label
    Private WithEvents txtKIKAKCD6 As NnsTextBox.NnsTextBox
    Private WithEvents txtNM As NnsTextBox.NnsTextBox
    Friend WithEvents lblNm As System.Windows.Forms.Label
    Private WithEvents txtLABELNO_NM As NnsTextBox.NnsTextBox
    Friend WithEvents lblLABELNO As System.Windows.Forms.Label
    Private WithEvents txtLABELNO As NnsTextBox.NnsTextBox
    ''' <summary>
    ''' The grid is Public while the other controls are Friend or Private, so code outside the
    ''' assembly can reach it.
    ''' </summary>
    Public WithEvents dgvSyohn As System.Windows.Forms.DataGridView
    Friend WithEvents 商品コード As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents サイズ As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents カラー As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents 委託 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents 下代 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents 原価 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents ﾌﾟﾚｽ検品 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents 上代 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents 最初投入日 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents lblUkin As System.Windows.Forms.Label
    Private WithEvents txtUkin As NnsTextBox.NnsTextBox
    Friend WithEvents lblGenka As System.Windows.Forms.Label
    Private WithEvents txtGenka As NnsTextBox.NnsTextBox
    Friend WithEvents lblPres As System.Windows.Forms.Label
    Private WithEvents txtPres As NnsTextBox.NnsTextBox
    Private WithEvents txtItak_NM As NnsTextBox.NnsTextBox
    Friend WithEvents lblItak As System.Windows.Forms.Label
End Class
