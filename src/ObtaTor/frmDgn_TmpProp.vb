' Declares the controls and private state of the frmDgn_TmpProp dialog, a BaseDialogForm built
' from MetroFramework and ControlLibrary controls spread over several tab pages, and releases its
' component container when the dialog is disposed. Controls whose events are handled are Friend
' WithEvents fields, while static captions and group boxes are plain Private fields. The state
' fields start at their type defaults (False or Nothing). Option Compare Text makes every string
' comparison done with =, <> or Like in this source case-insensitive, using the current culture's
' text ordering.
Option Compare Text

Namespace ObtaTor
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class frmDgn_TmpProp
    Inherits BaseDialogForm

    'Windows 窗体设计器所必需的
    Private _components As System.ComponentModel.IContainer

    ''' <summary>
    ''' Friend WithEvents lets Handles clauses in the class bind to these buttons' events, and
    ''' assigning a different control to the field moves those handlers onto the new instance
    ''' automatically.
    ''' </summary>
    Friend WithEvents btnOK As MetroFramework.Controls.MetroButton
    Friend WithEvents btnCancel As MetroFramework.Controls.MetroButton
    ''' <summary>
    ''' A caption held in a Private field without WithEvents cannot be the target of a Handles
    ''' clause, so any event wiring on it would need AddHandler.
    ''' </summary>
    Private _mcLabel As MetroFramework.Controls.MetroLabel
    Private _label2Text As MetroFramework.Controls.MetroLabel
    Private _label3 As MetroFramework.Controls.MetroLabel
    Friend WithEvents txtSort As MetroFramework.Controls.MetroTextBox
    Friend WithEvents txtName As MetroFramework.Controls.MetroTextBox
    Friend WithEvents txtNum As MetroFramework.Controls.MetroTextBox
    Friend WithEvents lblCrtTime As MetroFramework.Controls.MetroLabel
    Friend WithEvents lblCreator As MetroFramework.Controls.MetroLabel
    Friend WithEvents lblLstUptTime As MetroFramework.Controls.MetroLabel
    Friend WithEvents lblLstUpt As MetroFramework.Controls.MetroLabel
    Private _label4Text As MetroFramework.Controls.MetroLabel
    Private _label5 As MetroFramework.Controls.MetroLabel
    Private _label6 As MetroFramework.Controls.MetroLabel
    Private _label7 As MetroFramework.Controls.MetroLabel
    ''' <summary>
    ''' Group boxes are Private fields and act only as containers, so each checkbox inside one stays
    ''' independent and any number can be ticked together.
    ''' </summary>
    Private _bindDocTypeGroup As ControlLibrary.MyGroupBox
    Friend WithEvents chkSolidWork As MetroFramework.Controls.MetroCheckBox
    Friend WithEvents chkProE As MetroFramework.Controls.MetroCheckBox
    Friend WithEvents chkAutoCAD As MetroFramework.Controls.MetroCheckBox
    Private _docMatchGroup As ControlLibrary.MyGroupBox
    Friend WithEvents rboDoc As MetroFramework.Controls.MetroRadioButton
    Private _label8 As MetroFramework.Controls.MetroLabel
    Friend WithEvents btnCpyAuth As MetroFramework.Controls.MetroButton
    Friend WithEvents btnDsnAuth As MetroFramework.Controls.MetroButton
    Friend WithEvents btnAdvAuth As MetroFramework.Controls.MetroButton
    Friend WithEvents btnDelItem As MetroFramework.Controls.MetroButton
    Friend WithEvents btnAddUser As MetroFramework.Controls.MetroButton
    Friend WithEvents btnAddRole As MetroFramework.Controls.MetroButton
    Private _groupBox3 As ControlLibrary.MyGroupBox
    Friend WithEvents chkOnProChnCell As MetroFramework.Controls.MetroCheckBox
    Friend WithEvents chkOnProExcelFml As MetroFramework.Controls.MetroCheckBox
    Friend WithEvents chkOnProSltCell As MetroFramework.Controls.MetroCheckBox
    Friend WithEvents txtProCode As MetroFramework.Controls.MetroTextBox
    Friend WithEvents chkProCode As MetroFramework.Controls.MetroCheckBox
    ''' <summary>
    ''' These three are radio buttons, so when they share a parent container, checking one clears
    ''' the others, and code reading them should expect at most one to be True.
    ''' </summary>
    Friend WithEvents rboProSome As MetroFramework.Controls.MetroRadioButton
    Friend WithEvents rboProAll As MetroFramework.Controls.MetroRadioButton
    Friend WithEvents rboNoPro As MetroFramework.Controls.MetroRadioButton
    Private _groupBox4 As ControlLibrary.MyGroupBox
    Private _groupBox5 As ControlLibrary.MyGroupBox
    Friend WithEvents chkFlActpstCtt As MetroFramework.Controls.MetroCheckBox
    Friend WithEvents chkFlActFbnPst As MetroFramework.Controls.MetroCheckBox
    Friend WithEvents chkSvCpy As MetroFramework.Controls.MetroCheckBox
    Friend WithEvents chkAftSvAutoClose As MetroFramework.Controls.MetroCheckBox
    Friend WithEvents chkOnSvPopWin As MetroFramework.Controls.MetroCheckBox
    Friend WithEvents chkPreSvSvxls As MetroFramework.Controls.MetroCheckBox
    Friend WithEvents chkPreSvChkDttp As MetroFramework.Controls.MetroCheckBox
    Friend WithEvents chkPreSvChkCell As MetroFramework.Controls.MetroCheckBox
    Private _groupBox6 As ControlLibrary.MyGroupBox
    Private _label9 As MetroFramework.Controls.MetroLabel
    Friend WithEvents txtFormat As MetroFramework.Controls.MetroTextBox
    Friend WithEvents rboCustomer As MetroFramework.Controls.MetroRadioButton
    Friend WithEvents rboDefault As MetroFramework.Controls.MetroRadioButton
    ''' <summary>
    ''' tvDigestitem is a ControlLibrary.MyTree declared WithEvents, so its events can be handled
    ''' declaratively with Handles clauses like the buttons above.
    ''' </summary>
    Friend WithEvents tvDigestitem As ControlLibrary.MyTree
    Friend WithEvents chkPromptNext As MetroFramework.Controls.MetroCheckBox
    Friend WithEvents GrdAuth As ControlLibrary.MyGrid
    Friend WithEvents btnClass As MetroFramework.Controls.MetroButton
    Friend WithEvents chkCanDownload As MetroFramework.Controls.MetroCheckBox
    Friend WithEvents chkWebFillable As MetroFramework.Controls.MetroCheckBox
    Friend WithEvents btnExp As MetroFramework.Controls.MetroButton
    Private _label10 As MetroFramework.Controls.MetroLabel
    Friend WithEvents chkLockExp As MetroFramework.Controls.MetroCheckBox
    Private _label11 As MetroFramework.Controls.MetroLabel
    Private _groupBox7 As ControlLibrary.MyGroupBox
    Private _groupBox8 As ControlLibrary.MyGroupBox
    Friend WithEvents rboStaticReport As MetroFramework.Controls.MetroRadioButton
    Friend WithEvents rboAccount As MetroFramework.Controls.MetroRadioButton
    Friend WithEvents rboForm As MetroFramework.Controls.MetroRadioButton
    Friend WithEvents rboAccountMonth As MetroFramework.Controls.MetroRadioButton
    Friend WithEvents rboNaturlyMonth As MetroFramework.Controls.MetroRadioButton
    Friend WithEvents cboCycle As ControlLibrary.MyNoEditCbo
    Friend WithEvents rboVer As MetroFramework.Controls.MetroRadioButton
    ''' <summary>
    ''' rboSaveToLocal and rboQryOnly are MetroCheckBox controls despite the rbo prefix, so they act
    ''' as independent check boxes, not members of a radio group, and each Checked state must be
    ''' read on its own.
    ''' </summary>
    Friend WithEvents rboSaveToLocal As MetroFramework.Controls.MetroCheckBox
    Friend WithEvents rboQryOnly As MetroFramework.Controls.MetroCheckBox
    ''' <summary>
    ''' This field has the same name as the System.Windows.Forms.TabControl type, so an unqualified
    ''' TabControl used in an expression inside the class refers to this field rather than the type.
    ''' </summary>
    Friend WithEvents TabControl As System.Windows.Forms.TabControl
    Private _tabPage1 As System.Windows.Forms.TabPage
    Private _roleTab As System.Windows.Forms.TabPage
    Private _promptPrintTab As System.Windows.Forms.TabPage
    Private _tabPage4 As System.Windows.Forms.TabPage
    Private _queryTab As System.Windows.Forms.TabPage
    Private _label12 As MetroFramework.Controls.MetroLabel
    Private _featureTab As System.Windows.Forms.TabPage
    Private _lockExpTab As System.Windows.Forms.TabPage
    Private _tabPage8 As System.Windows.Forms.TabPage
    Friend WithEvents Label1 As MetroFramework.Controls.MetroLabel
    Friend WithEvents rboIsCAX As MetroFramework.Controls.MetroCheckBox
    Friend WithEvents btnProtect As MetroFramework.Controls.MetroButton
    Friend WithEvents chkNoPrompSave As MetroFramework.Controls.MetroCheckBox
    Friend WithEvents ChkMakeThumbnail As MetroFramework.Controls.MetroCheckBox
    Friend WithEvents chkIgnoreFile As MetroFramework.Controls.MetroCheckBox
    Friend WithEvents cmdLockDeleteExp As MetroFramework.Controls.MetroButton
    Friend WithEvents lblDeleteMarkExpTip As MetroFramework.Controls.MetroLabel
    Friend WithEvents ChkLockDeleteExp As MetroFramework.Controls.MetroCheckBox
    Friend WithEvents btnCpyAuthToOther As MetroFramework.Controls.MetroButton
    Friend WithEvents grpPrint As ControlLibrary.MyGroupBox
    Friend WithEvents cboPntItem As ControlLibrary.MyNoEditCbo
    Friend WithEvents chkFbnPntBfSv As MetroFramework.Controls.MetroCheckBox
    Friend WithEvents chkSuccSvPntTip As MetroFramework.Controls.MetroCheckBox
    Friend WithEvents chkProOnOpen As MetroFramework.Controls.MetroCheckBox
    Friend WithEvents chkDisableExlEventWhenGetFinger As MetroFramework.Controls.MetroCheckBox
    ''' <summary>
    ''' The expression boxes are RichTextBox controls, so Text returns the plain content while Rtf
    ''' carries the formatting markup, and reading Text drops any colouring.
    ''' </summary>
    Friend WithEvents txtLockExp As System.Windows.Forms.RichTextBox
    Friend WithEvents txtLockDeleteExp As System.Windows.Forms.RichTextBox
    Friend WithEvents tpgAdvanced As System.Windows.Forms.TabPage
    Friend WithEvents grpFileType As ControlLibrary.MyGroupBox
    Friend WithEvents chkPdf As MetroFramework.Controls.MetroCheckBox
    Friend WithEvents chkExcel As MetroFramework.Controls.MetroCheckBox
    Friend WithEvents chkOnProCalculationFml As MetroFramework.Controls.MetroCheckBox
    Friend WithEvents chkOnProCalculationFmlUpd As MetroFramework.Controls.MetroCheckBox
    Friend WithEvents Label4 As MetroFramework.Controls.MetroLabel
    ''' <summary>
    ''' NumericUpDown.Value is a Decimal held between Minimum and Maximum, so turning it into an
    ''' Integer interval needs an explicit conversion, and a typed value outside the range is
    ''' corrected when the control validates.
    ''' </summary>
    Friend WithEvents txtInterval As System.Windows.Forms.NumericUpDown
    Friend WithEvents cboInterval As ControlLibrary.MyNoEditCbo
    Friend WithEvents chkTimingSave As MetroFramework.Controls.MetroCheckBox
    Friend WithEvents Label2 As MetroFramework.Controls.MetroLabel
    ''' <summary>
    ''' For these radio buttons, whether they exclude each other depends on which container holds
    ''' them, and within one parent at most one stays checked, so code choosing among them can stop
    ''' at the first checked one.
    ''' </summary>
    Friend WithEvents rdoNFS As MetroFramework.Controls.MetroRadioButton
    Friend WithEvents rdoInheritNFS As MetroFramework.Controls.MetroRadioButton
    Friend WithEvents rdoDB As MetroFramework.Controls.MetroRadioButton
    Friend WithEvents chkPromptNextSilent As MetroFramework.Controls.MetroCheckBox
    Friend WithEvents chkUseWfPrintRead As MetroFramework.Controls.MetroCheckBox
    Friend WithEvents chkQryClosePromptSave As MetroFramework.Controls.MetroCheckBox
    Friend WithEvents MetroLabel1 As MetroFramework.Controls.MetroLabel
    Friend WithEvents MetroLabel2 As MetroFramework.Controls.MetroLabel
    ''' <summary>
    ''' Like txtInterval, Value here is a Decimal kept within the control's Minimum and Maximum.
    ''' </summary>
    Friend WithEvents txtPrintTimes As System.Windows.Forms.NumericUpDown
    Friend WithEvents MetroLabel3 As MetroFramework.Controls.MetroLabel
    Friend WithEvents chkProOnExport As MetroFramework.Controls.MetroCheckBox
    Friend WithEvents chkProOnExportChg As MetroFramework.Controls.MetroCheckBox
    Friend WithEvents tpgHid As System.Windows.Forms.TabPage
    Friend WithEvents txtHidExp As System.Windows.Forms.RichTextBox
    Friend WithEvents btnHidExp As MetroFramework.Controls.MetroButton
    Friend WithEvents MetroLabel4 As MetroFramework.Controls.MetroLabel
    Friend WithEvents chkHidExp As MetroFramework.Controls.MetroCheckBox
    Friend WithEvents chkAllowSysCol As MetroFramework.Controls.MetroCheckBox
    Friend WithEvents chkNotMergeLink As MetroFramework.Controls.MetroCheckBox
    ''' <summary>
    ''' PictureBox.Image can be Nothing, which shows an empty box, so code reading the current logo
    ''' should check for Nothing first.
    ''' </summary>
    Friend WithEvents picLogo As System.Windows.Forms.PictureBox
    Friend WithEvents btnSelFile As MetroFramework.Controls.MetroButton
    Friend WithEvents MetroLabel5 As MetroFramework.Controls.MetroLabel
    Friend WithEvents btnClearLogo As MetroFramework.Controls.MetroButton
    Friend WithEvents MyGroupBox3 As ControlLibrary.MyGroupBox
    Friend WithEvents optCustomWaterMarking As MetroFramework.Controls.MetroRadioButton
    Friend WithEvents optSysWaterMarking As MetroFramework.Controls.MetroRadioButton
    Friend WithEvents optNoWaterMarking As MetroFramework.Controls.MetroRadioButton
    Friend WithEvents btnWaterMarkingSetting As MetroFramework.Controls.MetroButton
    Friend WithEvents MetroLabel6 As MetroFramework.Controls.MetroLabel
    Friend WithEvents MyGroupBox5 As ControlLibrary.MyGroupBox
    Friend WithEvents chkExportSysCol As MetroFramework.Controls.MetroCheckBox
    Friend WithEvents btnAutoSaveFillRtf As MetroFramework.Controls.MetroButton
    Friend WithEvents txtAutoSaveFillRtfIds As System.Windows.Forms.RichTextBox
    Friend WithEvents chkAutoSaveFillRtf As MetroFramework.Controls.MetroCheckBox
    Friend WithEvents chkMbEnable As MetroFramework.Controls.MetroCheckBox
    Friend WithEvents MetroLabel7 As MetroFramework.Controls.MetroLabel
    Friend WithEvents chkEnableShareDoc As MetroFramework.Controls.MetroCheckBox
    Friend WithEvents chkThumbShowInGrid As MetroFramework.Controls.MetroCheckBox
    Friend WithEvents chkMouseEnterShowPic As MetroFramework.Controls.MetroCheckBox
    Friend WithEvents chkLockSyncData As MetroFramework.Controls.MetroCheckBox
    Friend WithEvents chkRelDocAdminDel As MetroFramework.Controls.MetroCheckBox
    Friend WithEvents chkRelDocSelfDel As MetroFramework.Controls.MetroCheckBox
    Friend WithEvents chkForbiddenCopyNew As MetroFramework.Controls.MetroCheckBox
    Friend WithEvents chkPasteKeepFormula As MetroFramework.Controls.MetroCheckBox
    Friend WithEvents chkShowRelDocMark As MetroFramework.Controls.MetroCheckBox


    ''' <summary>
    ''' A Const is substituted as a literal at each use, and under Option Compare Text an =
    ''' comparison against it matches any casing, so "SYSVAR" = _sysVarKey evaluates True.
    ''' </summary>
    Private Const _sysVarKey As String = "sysVar"



    ''' <summary>
    ''' A Boolean field starts as False, so every new dialog instance begins not dirty until code
    ''' sets the flag.
    ''' </summary>
    Private _isDirty As Boolean
    ''' <summary>
    ''' Holds a cTmpCaxProp instance that is Nothing until assigned, so members reached through it
    ''' need a prior assignment or a Nothing check.
    ''' </summary>
    Private _caxProperties As cTmpCaxProp

    ''' <summary>
    ''' Both identifiers start as Nothing, and in VB a Nothing string compared with = equals "", so
    ''' an unset id and an empty id compare equal; under Option Compare Text, ids differing only in
    ''' letter case also compare equal.
    ''' </summary>
    Private _currentTemplateId As String
    Private _currentTemplateCode As String


    'Form 重写 Dispose，以清理组件列表。
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' disposing is True only for an explicit Dispose call, not for finalization, so the
        ' component container, a managed object, is released only on that path, and the Nothing
        ' check covers a form whose container was never created.
        If disposing AndAlso _components IsNot Nothing Then
            _components.Dispose()
        End If
        ' The base call must run on both paths so BaseDialogForm and Form release the window
        ' handle and child controls, and skipping it would leave them undisposed.
        MyBase.Dispose(disposing)
    End Sub

End Class
End Namespace
