' Frm_roommove is the designer half of a Windows Forms form. It declares two DevExpress grid/view
' pairs, each with its own set of repository editors, plus two buttons and a group box. It also
' holds module-level working fields for one document: dates, customer details, tax settings,
' running totals and the current service item. The constructor builds the controls through
' InitializeComponent, and Dispose releases the designer's component container before the base
' form tears down its own handles.
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class Frm_roommove
    Inherits System.Windows.Forms.Form

    'Form 覆寫 Dispose 以清除元件清單。
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' Release the container only on an explicit Dispose (disposing is True) and only if the
        ' designer created one; a finalizer pass arrives with disposing False and must not touch
        ' other managed objects.
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        ' The base call runs on both paths, so the form's window handle and child controls are
        ' freed even when there was no container to dispose.
        MyBase.Dispose(disposing)
    End Sub

    '為 Windows Form 設計工具的必要項
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' Repository items are editor templates that grid columns use for in-place editing; WithEvents
    ''' lets handlers attach through Handles clauses, and Friend exposes them to the rest of the
    ''' assembly.
    ''' </summary>
    Friend WithEvents RepositoryItemCalcEdit22 As DevExpress.XtraEditors.Repository.RepositoryItemCalcEdit
    Friend WithEvents RepositoryItemCalcEdit23 As DevExpress.XtraEditors.Repository.RepositoryItemCalcEdit
    Friend WithEvents RepositoryItemCalcEdit24 As DevExpress.XtraEditors.Repository.RepositoryItemCalcEdit
    Friend WithEvents RepositoryItemCalcEdit25 As DevExpress.XtraEditors.Repository.RepositoryItemCalcEdit
    ''' <summary>
    ''' GridControl2 and GridView2 form one grid: the control hosts the view, and the view draws
    ''' rows using the repository editors declared around it.
    ''' </summary>
    Friend WithEvents GridControl2 As DevExpress.XtraGrid.GridControl
    Friend WithEvents GridView2 As DevExpress.XtraGrid.Views.Grid.GridView
    Friend WithEvents RepositoryItemComboBox4 As DevExpress.XtraEditors.Repository.RepositoryItemComboBox
    Friend WithEvents RepositoryItemComboBox6 As DevExpress.XtraEditors.Repository.RepositoryItemComboBox
    Friend WithEvents RepositoryItemCalcEdit26 As DevExpress.XtraEditors.Repository.RepositoryItemCalcEdit
    Friend WithEvents RepositoryItemCalcEdit27 As DevExpress.XtraEditors.Repository.RepositoryItemCalcEdit
    Friend WithEvents RepositoryItemCalcEdit28 As DevExpress.XtraEditors.Repository.RepositoryItemCalcEdit
    Friend WithEvents RepositoryItemCalcEdit29 As DevExpress.XtraEditors.Repository.RepositoryItemCalcEdit
    Friend WithEvents RepositoryItemCalcEdit30 As DevExpress.XtraEditors.Repository.RepositoryItemCalcEdit
    Friend WithEvents RepositoryItemCalcEdit31 As DevExpress.XtraEditors.Repository.RepositoryItemCalcEdit
    Friend WithEvents RepositoryItemCalcEdit32 As DevExpress.XtraEditors.Repository.RepositoryItemCalcEdit
    Friend WithEvents RepositoryItemCalcEdit33 As DevExpress.XtraEditors.Repository.RepositoryItemCalcEdit
    Friend WithEvents RepositoryItemButtonEdit3 As DevExpress.XtraEditors.Repository.RepositoryItemButtonEdit
    Friend WithEvents RepositoryItemCalcEdit34 As DevExpress.XtraEditors.Repository.RepositoryItemCalcEdit
    Friend WithEvents RepositoryItemCalcEdit35 As DevExpress.XtraEditors.Repository.RepositoryItemCalcEdit
    Friend WithEvents RepositoryItemCalcEdit36 As DevExpress.XtraEditors.Repository.RepositoryItemCalcEdit
    ''' <summary>
    ''' A second grid with its own editors (ComboBox7–8, CalcEdit37–47, ButtonEdit4) that mirrors
    ''' the first set one for one, so the two grids can be configured independently.
    ''' </summary>
    Friend WithEvents GridControl3 As DevExpress.XtraGrid.GridControl
    Friend WithEvents GridView3 As DevExpress.XtraGrid.Views.Grid.GridView
    Friend WithEvents RepositoryItemComboBox7 As DevExpress.XtraEditors.Repository.RepositoryItemComboBox
    Friend WithEvents RepositoryItemComboBox8 As DevExpress.XtraEditors.Repository.RepositoryItemComboBox
    Friend WithEvents RepositoryItemCalcEdit37 As DevExpress.XtraEditors.Repository.RepositoryItemCalcEdit
    Friend WithEvents RepositoryItemCalcEdit38 As DevExpress.XtraEditors.Repository.RepositoryItemCalcEdit
    Friend WithEvents RepositoryItemCalcEdit39 As DevExpress.XtraEditors.Repository.RepositoryItemCalcEdit
    Friend WithEvents RepositoryItemCalcEdit40 As DevExpress.XtraEditors.Repository.RepositoryItemCalcEdit
    Friend WithEvents RepositoryItemCalcEdit41 As DevExpress.XtraEditors.Repository.RepositoryItemCalcEdit
    Friend WithEvents RepositoryItemCalcEdit42 As DevExpress.XtraEditors.Repository.RepositoryItemCalcEdit
    Friend WithEvents RepositoryItemCalcEdit43 As DevExpress.XtraEditors.Repository.RepositoryItemCalcEdit
    Friend WithEvents RepositoryItemCalcEdit44 As DevExpress.XtraEditors.Repository.RepositoryItemCalcEdit
    Friend WithEvents RepositoryItemButtonEdit4 As DevExpress.XtraEditors.Repository.RepositoryItemButtonEdit
    Friend WithEvents RepositoryItemCalcEdit45 As DevExpress.XtraEditors.Repository.RepositoryItemCalcEdit
    Friend WithEvents RepositoryItemCalcEdit46 As DevExpress.XtraEditors.Repository.RepositoryItemCalcEdit
    Friend WithEvents RepositoryItemCalcEdit47 As DevExpress.XtraEditors.Repository.RepositoryItemCalcEdit
    ''' <summary>
    ''' Plain WinForms buttons, unlike the DevExpress grids; their Click handlers are bound by name
    ''' through WithEvents.
    ''' </summary>
    Friend WithEvents BtnAutorun As System.Windows.Forms.Button
    Friend WithEvents BtnRuntax As System.Windows.Forms.Button
    Friend WithEvents GroupBox As System.Windows.Forms.GroupBox

#Region " modievar declare 1.1 "

    ''' <summary>
    ''' Both flags start True, so a freshly constructed form starts in the state where these checks
    ''' pass until code clears them.
    ''' </summary>
    Dim mCanopen As Boolean = True                          '上一張單狀態
    Dim mCanadd As Boolean = True                           '是否新增單據
    ''' <summary>
    ''' A text flag rather than a Boolean, so tests must compare against the exact string; it starts
    ''' as "N".
    ''' </summary>
    Dim mChkrundoc As String = "N"                          '若增加 fix docno時會取消跑號動作
    Dim mChkLoop As Boolean = False                         ' 設定抓取報表格式使用

    ''' <summary>
    ''' Date fields default to Date.MinValue until assigned, so a date check run before any load
    ''' sees 1/1/0001, not today.
    ''' </summary>
    Dim mDays As Date                                       '營業日期
    Dim mBeginday As Date                                   '開始日期
    Dim mEndday As Date                                     '結束日期
    Dim mDateline As Date                                   '限定日期
    ''' <summary>
    ''' String fields here default to Nothing, not an empty string, so calls made on them before
    ''' assignment throw a NullReferenceException.
    ''' </summary>
    Dim mTimes As String                                    '時間
    Dim mUsercode As String                                 '操作人
    Dim mSalecode As String                                 '客務人員代號
    Dim mRsvdocno As String                                 '預約單號
    Dim mChktype As String                                  '來客類別
    Dim mBegintime As String                                '開始時間
    Dim mEndtime As String                                  '結束時間
    Dim mSaletype As String                                 '住房單單場
    Dim mTaxtype As String                                  '稅別
    Dim mTaxdoc As String                                   '統編
    Dim mArcode As String                                   '廠商編號
    Dim mArtitle As String                                  '稱謂
    Dim mArname As String                                   '廠商名稱
    Dim mAraddr1 As String                                  ' 前地址
    Dim mAraddr2 As String                                  '後地址
    Dim mArtel As String                                    '電話
    Dim mArfax As String                                    'fax
    Dim mAremail As String                                  'email
    Dim mArpricetype As String                              '公司價格假別
    Dim mComments As String                                 '陳述區
    Dim mSalestatus As String                               'Sta  ur u x 
    Dim mArstatus As String                                 '黑名單
    ''' <summary>
    ''' Decimal totals start at zero and keep base-10 fractions exact: 0.1 + 0.2 sums to exactly
    ''' 0.3, which Double would not give.
    ''' </summary>
    Dim mTotalnight As Decimal                              '總 Night
    Dim mTaxrate As Decimal                                 '營業税
    Dim mTotalroomprice As Decimal                          '房價
    Dim mTotalbfprice As Decimal                            '早餐
    Dim mTotalroomamount As Decimal                         '房金額 
    Dim mTotalstamount As Decimal                           '服務品金額
    ''' <summary>
    ''' These totals carry no remarks; only their names and Decimal type describe them, so check
    ''' where they are assigned before reusing one.
    ''' </summary>
    Dim mTotalsaleamount As Decimal
    Dim mServicechartpercent As Decimal
    Dim mServicechartmoney As Decimal
    Dim mTotalamount As Decimal
    Dim mTotalreducepercent As Decimal
    Dim mTotalreduce As Decimal
    Dim mTotalall As Decimal
    Dim mTotaltrade As Decimal
    Dim mTotaltax As Decimal
    Dim mTotalrsv As Decimal
    Dim mTotaldiposit As Decimal
    Dim mTotalpay As Decimal
    Dim mTotalremain As Decimal
    Dim mTotalroomcost As Decimal
    Dim mTotalbfcost As Decimal
    Dim mTotalstcost As Decimal
    Dim mTotalcost As Decimal

    Dim mStcode As String                                   '商品代號
    Dim mStdes As String                                    '商品名稱
    Dim mStcount As String                                  '複合商品
    Dim mCutlocation As String                              'cutlocation
    Dim mCuttype As String                                  'cuttype
    Dim mCosttype As String                                 'costtype
    Dim mStpricetype As String                              '服務商品假日分類
    Dim mIncomecode As String                               '營業收入科目
    Dim mStusercode As String                               '入帳人
    ''' <summary>
    ''' Item count is an Integer while the quantities below are Decimal, so fractional quantities
    ''' fit but fractional counts are cut off on assignment.
    ''' </summary>
    Dim mStitem As Integer                                  '商品數量
    Dim mStcut As Decimal                                   '商品庫存
    Dim mStquan As Decimal                                  'Stquan
    Dim mCutquan As Decimal                                 'Cutquan
    Dim mStcost As Decimal                                  'Stcost
    Dim mStprice As Decimal                                 'Stprice
    ''' <summary>
    ''' Running sums of item cost and price, starting at zero with the form.
    ''' </summary>
    Dim mSumstcost As Decimal
    Dim mSumstprice As Decimal

#End Region

#Region " modievar declare 1.2 "

#End Region

#Region " modievar declare 1.3 "

#End Region

#Region " modievar declare 1.4 "

#End Region

    ''' <summary>
    ''' InitializeComponent must run first so every WithEvents field above is created and wired
    ''' before any other code touches the controls.
    ''' </summary>
    Public Sub New()
        InitializeComponent()
    End Sub

End Class
