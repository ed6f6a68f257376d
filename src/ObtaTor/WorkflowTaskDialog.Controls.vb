' Declares the controls of the WorkflowTaskDialog form as Friend WithEvents fields, one per
' control. The fields are typed with MetroFramework, Windows Forms and ControlLibrary classes. No
' code here creates, lays out or wires up these controls; the file only fixes each field's name,
' type and access. Because every field is WithEvents, any Handles clause on one of them follows
' whatever control the field currently holds. Option Compare Text applies only to this file:
' within it, =, Like and InStr compare strings case-insensitively, and other parts of the class
' keep their own setting.
Option Compare Text

Imports CDBN
Imports CommonLib
Imports ControlLibrary

Namespace ObtaTor
<Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class WorkflowTaskDialog
    Inherits ObtaTor.BaseDialogForm

    ''' <summary>
    ''' Holds an IContainer, whose Dispose disposes every component added to it. The field is
    ''' Private, so only members of this class can reach it, although those members may sit in any
    ''' part of the partial class.
    ''' </summary>
    Private _components As System.ComponentModel.IContainer

    ''' <summary>
    ''' Friend access lets any code in the same assembly read or replace these controls. Replacing
    ''' one through its WithEvents field moves its Handles-bound handlers to the new instance.
    ''' </summary>
    Friend WithEvents cmdCancel As MetroFramework.Controls.MetroButton
    Friend WithEvents CmdOk As MetroFramework.Controls.MetroButton
    ''' <summary>
    ''' MyNoEditCbo is the combo box type used for every drop-down list field in this class.
    ''' </summary>
    Friend WithEvents cboTaskType As ControlLibrary.MyNoEditCbo
    Friend WithEvents chkTempSave As MetroFramework.Controls.MetroCheckBox
    Friend WithEvents chkBackData As MetroFramework.Controls.MetroCheckBox
    Friend WithEvents chkSendBack As MetroFramework.Controls.MetroCheckBox
    Friend WithEvents chkReadOnly As MetroFramework.Controls.MetroCheckBox
    Friend WithEvents chkCommitByData As MetroFramework.Controls.MetroCheckBox
    Friend WithEvents chkSaveRetData As MetroFramework.Controls.MetroCheckBox
    ''' <summary>
    ''' MyGroupBox is the container type used for the framed groups.
    ''' </summary>
    Friend WithEvents Frame5 As ControlLibrary.MyGroupBox
    Friend WithEvents chkQuickOpen As MetroFramework.Controls.MetroCheckBox
    Friend WithEvents cboTransTask As ControlLibrary.MyNoEditCbo
    Friend WithEvents frTrans As ControlLibrary.MyGroupBox
    Friend WithEvents txtTaskName As MetroFramework.Controls.MetroTextBox
    ''' <summary>
    ''' The tab pages are declared WithEvents too, so page-level events such as Enter can be handled
    ''' through Handles clauses.
    ''' </summary>
    Friend WithEvents P0 As System.Windows.Forms.TabPage
    Friend WithEvents chkExceptCom As MetroFramework.Controls.MetroCheckBox
    Friend WithEvents cboAuthType As ControlLibrary.MyNoEditCbo
    Friend WithEvents txtRoleNames As MetroFramework.Controls.MetroTextBox
    Friend WithEvents cboFlds As ControlLibrary.MyNoEditCbo
    ''' <summary>
    ''' These four checkboxes carry numeric suffixes 0 to 3. Code that picks one by index has to map
    ''' the number to the matching field itself, because no array or collection over them is
    ''' declared here.
    ''' </summary>
    Friend WithEvents _chkRelation_0 As MetroFramework.Controls.MetroCheckBox
    Friend WithEvents _chkRelation_1 As MetroFramework.Controls.MetroCheckBox
    Friend WithEvents _chkRelation_2 As MetroFramework.Controls.MetroCheckBox
    Friend WithEvents _chkRelation_3 As MetroFramework.Controls.MetroCheckBox
    ''' <summary>
    ''' Four MetroLabel fields with suffixes 0 to 3 follow the same numbering scheme.
    ''' </summary>
    Friend WithEvents _Line1_3 As MetroFramework.Controls.MetroLabel
    Friend WithEvents _Line1_2 As MetroFramework.Controls.MetroLabel
    Friend WithEvents Picture2 As Panel
    Friend WithEvents _Line1_1 As MetroFramework.Controls.MetroLabel
    Friend WithEvents _Line1_0 As MetroFramework.Controls.MetroLabel
    Friend WithEvents Picture1 As Panel
    Friend WithEvents cboActorType As ControlLibrary.MyNoEditCbo
    ''' <summary>
    ''' The _chkAuthType_ series continues with suffix 3, which is declared further down. Code that
    ''' loops over 0 to 2 alone would miss that control.
    ''' </summary>
    Friend WithEvents _chkAuthType_2 As MetroFramework.Controls.MetroCheckBox
    Friend WithEvents _chkAuthType_1 As MetroFramework.Controls.MetroCheckBox
    Friend WithEvents _chkAuthType_0 As MetroFramework.Controls.MetroCheckBox
    Friend WithEvents cmdSelectJob As MetroFramework.Controls.MetroButton
    Friend WithEvents CboMean As ControlLibrary.MyNoEditCbo
    Friend WithEvents FrmAuths As ControlLibrary.MyGroupBox
    Friend WithEvents Frame4 As ControlLibrary.MyGroupBox
    Friend WithEvents P1 As System.Windows.Forms.TabPage
    Friend WithEvents chkAutoSubmit As MetroFramework.Controls.MetroCheckBox
    ''' <summary>
    ''' The numbered remind controls come in pairs: suffix 0 and suffix 1 each have a radio button,
    ''' a text box and a combo box.
    ''' </summary>
    Friend WithEvents _optRemind_1 As MetroFramework.Controls.MetroRadioButton
    Friend WithEvents _optRemind_0 As MetroFramework.Controls.MetroRadioButton
    Friend WithEvents _txtRemind_1 As MetroFramework.Controls.MetroTextBox
    Friend WithEvents _cboRemind_1 As ControlLibrary.MyNoEditCbo
    Friend WithEvents Picture4 As Panel
    Friend WithEvents _txtRemind_0 As MetroFramework.Controls.MetroTextBox
    Friend WithEvents chkRemind As MetroFramework.Controls.MetroCheckBox
    Friend WithEvents _cboRemind_0 As ControlLibrary.MyNoEditCbo
    Friend WithEvents Frame3 As ControlLibrary.MyGroupBox
    Friend WithEvents Frame6 As ControlLibrary.MyGroupBox
    Friend WithEvents P2 As System.Windows.Forms.TabPage
    Friend WithEvents txtData As MetroFramework.Controls.MetroTextBox
    Friend WithEvents cmdMultiFill As MetroFramework.Controls.MetroButton
    Friend WithEvents P3 As System.Windows.Forms.TabPage
    ''' <summary>
    ''' MyGrid is the grid type used for each tabular field, including grdTrans and grdFlds below.
    ''' </summary>
    Friend WithEvents grdRuleRead As ControlLibrary.MyGrid
    Friend WithEvents grdRuleWrite As ControlLibrary.MyGrid
    Friend WithEvents P4 As System.Windows.Forms.TabPage
    Friend WithEvents grdTrans As ControlLibrary.MyGrid
    Friend WithEvents P5 As System.Windows.Forms.TabPage
    Friend WithEvents chkLogout As MetroFramework.Controls.MetroCheckBox
    Friend WithEvents txtSavePrompt As MetroFramework.Controls.MetroTextBox
    Friend WithEvents txtSaveCaption As MetroFramework.Controls.MetroTextBox
    Friend WithEvents cmdSelPrompt As MetroFramework.Controls.MetroButton
    Friend WithEvents chkSavePrompt As MetroFramework.Controls.MetroCheckBox
    Friend WithEvents chkSaveCaption As MetroFramework.Controls.MetroCheckBox
    Friend WithEvents P6 As System.Windows.Forms.TabPage
    ''' <summary>
    ''' A standard TabControl. Whether the P0 to P7 and p8 pages belong to it depends on how its
    ''' TabPages collection is filled.
    ''' </summary>
    Friend WithEvents SSTab1 As System.Windows.Forms.TabControl
    Friend WithEvents Line1 As MetroFramework.Controls.MetroLabel
    Friend WithEvents cboDlUnit As ControlLibrary.MyNoEditCbo
    Friend WithEvents cboRemind As ControlLibrary.MyNoEditCbo
    ''' <summary>
    ''' These five fields use the base Windows Forms types rather than the numbered Metro fields.
    ''' Assigning a control to one at run time attaches its Handles-bound handlers to that control
    ''' and detaches them from the previous one.
    ''' </summary>
    Friend WithEvents chkAuthType As CheckBox
    Friend WithEvents chkRelation As CheckBox
    Friend WithEvents optDlType As RadioButton
    Friend WithEvents optFlag As RadioButton
    Friend WithEvents optRemind As RadioButton
    ''' <summary>
    ''' picDlTi is a plain Panel, and _picDlTi_1 further down is a separate Panel field. Neither
    ''' refers to the other unless code assigns it.
    ''' </summary>
    Friend WithEvents picDlTi As Panel
    Friend WithEvents txtDlNum As MetroFramework.Controls.MetroTextBox
    Friend WithEvents txtRemind As MetroFramework.Controls.MetroTextBox
    ''' <summary>
    ''' The _optDlType_ radio buttons run from suffix 0 to 4, declared out of order. Radio buttons
    ''' exclude each other only within the same parent container.
    ''' </summary>
    Friend WithEvents _optDlType_1 As MetroFramework.Controls.MetroRadioButton
    Friend WithEvents _picDlTi_1 As Panel
    Friend WithEvents _txtDlNum_1 As MetroFramework.Controls.MetroTextBox
    Friend WithEvents _cboDlUnit_1 As ControlLibrary.MyNoEditCbo
    Friend WithEvents _Label8_1 As MetroFramework.Controls.MetroLabel
    Friend WithEvents _optDlType_0 As MetroFramework.Controls.MetroRadioButton
    Friend WithEvents _optDlType_2 As MetroFramework.Controls.MetroRadioButton
    Friend WithEvents _optDlType_3 As MetroFramework.Controls.MetroRadioButton
    ''' <summary>
    ''' The DateTimePicker Value is a DateTime that always holds both a date and a time of day. A
    ''' picker used only for a time still carries a date part, and one used only for a date still
    ''' carries a time part, unless code strips it.
    ''' </summary>
    Friend WithEvents dtDlTime As DateTimePicker
    Friend WithEvents dtDlDay As DateTimePicker
    Friend WithEvents dtDlTime1 As DateTimePicker
    Friend WithEvents cboDlDay As ControlLibrary.MyNoEditCbo
    Friend WithEvents cboDlWk As ControlLibrary.MyNoEditCbo
    ''' <summary>
    ''' The _optFlag_ buttons, suffixes 0 to 2, form a second radio group. They act as a group only
    ''' if they share a parent container.
    ''' </summary>
    Friend WithEvents _optFlag_2 As MetroFramework.Controls.MetroRadioButton
    Friend WithEvents _optFlag_1 As MetroFramework.Controls.MetroRadioButton
    Friend WithEvents _optFlag_0 As MetroFramework.Controls.MetroRadioButton
    Friend WithEvents _optDlType_4 As MetroFramework.Controls.MetroRadioButton
    Friend WithEvents cboDlFld As ControlLibrary.MyNoEditCbo
    ''' <summary>
    ''' This pair with suffix 0 mirrors _txtDlNum_1 and _cboDlUnit_1 above: a MetroTextBox holding a
    ''' number as text, next to a unit combo box.
    ''' </summary>
    Friend WithEvents _txtDlNum_0 As MetroFramework.Controls.MetroTextBox
    Friend WithEvents _cboDlUnit_0 As ControlLibrary.MyNoEditCbo
    Friend WithEvents _Label8_0 As MetroFramework.Controls.MetroLabel
    Friend WithEvents chkPrint As MetroFramework.Controls.MetroCheckBox
    Friend WithEvents P7 As System.Windows.Forms.TabPage
    ''' <summary>
    ''' MyTree is the tree control type used by this dialog.
    ''' </summary>
    Friend WithEvents tv As ControlLibrary.MyTree
    ''' <summary>
    ''' The cmdDefaultN, chkIfMsgN, txtMessageN, LblMessageN, cmdMessageN and panelMessageN fields
    ''' repeat for N from 1 to 6. Title fields (txtTitleN, LblTitleN, cmdTitleN) exist only for N
    ''' from 1 to 3, so code that loops over all six must skip the title fields for 4 to 6.
    ''' </summary>
    Friend WithEvents cmdDefault1 As MetroFramework.Controls.MetroButton
    Friend WithEvents chkIfMsg1 As MetroFramework.Controls.MetroCheckBox
    Friend WithEvents cmdTitle1 As MetroFramework.Controls.MetroButton
    Friend WithEvents txtTitle1 As MetroFramework.Controls.MetroTextBox
    Friend WithEvents LblTitle1 As MetroFramework.Controls.MetroLabel
    Friend WithEvents LblMessage1 As MetroFramework.Controls.MetroLabel
    Friend WithEvents txtMessage1 As MetroFramework.Controls.MetroTextBox
    Friend WithEvents panelMessage1 As Panel
    Friend WithEvents cmdMessage1 As MetroFramework.Controls.MetroButton
    Friend WithEvents panelMessage2 As Panel
    Friend WithEvents cmdMessage2 As MetroFramework.Controls.MetroButton
    Friend WithEvents LblMessage2 As MetroFramework.Controls.MetroLabel
    Friend WithEvents txtMessage2 As MetroFramework.Controls.MetroTextBox
    Friend WithEvents chkIfMsg2 As MetroFramework.Controls.MetroCheckBox
    Friend WithEvents txtTitle2 As MetroFramework.Controls.MetroTextBox
    Friend WithEvents LblTitle2 As MetroFramework.Controls.MetroLabel
    Friend WithEvents cmdTitle2 As MetroFramework.Controls.MetroButton
    Friend WithEvents panelMessage3 As Panel
    Friend WithEvents cmdMessage3 As MetroFramework.Controls.MetroButton
    Friend WithEvents LblMessage3 As MetroFramework.Controls.MetroLabel
    Friend WithEvents txtMessage3 As MetroFramework.Controls.MetroTextBox
    Friend WithEvents chkIfMsg3 As MetroFramework.Controls.MetroCheckBox
    Friend WithEvents txtTitle3 As MetroFramework.Controls.MetroTextBox
    Friend WithEvents LblTitle3 As MetroFramework.Controls.MetroLabel
    Friend WithEvents cmdTitle3 As MetroFramework.Controls.MetroButton
    ''' <summary>
    ''' From this point the message groups have no title text box, label or button.
    ''' </summary>
    Friend WithEvents panelMessage4 As Panel
    Friend WithEvents cmdMessage4 As MetroFramework.Controls.MetroButton
    Friend WithEvents LblMessage4 As MetroFramework.Controls.MetroLabel
    Friend WithEvents txtMessage4 As MetroFramework.Controls.MetroTextBox
    Friend WithEvents chkIfMsg4 As MetroFramework.Controls.MetroCheckBox
    Friend WithEvents panelMessage5 As Panel
    Friend WithEvents cmdMessage5 As MetroFramework.Controls.MetroButton
    Friend WithEvents LblMessage5 As MetroFramework.Controls.MetroLabel
    Friend WithEvents txtMessage5 As MetroFramework.Controls.MetroTextBox
    Friend WithEvents chkIfMsg5 As MetroFramework.Controls.MetroCheckBox
    ''' <summary>
    ''' PanelTodo1 to PanelTodo6 are plain Panels declared apart from the panelMessage fields. Each
    ''' sits in its own field whatever its parent turns out to be.
    ''' </summary>
    Friend WithEvents PanelTodo5 As Panel
    Friend WithEvents PanelTodo4 As Panel
    Friend WithEvents PanelTodo1 As Panel
    Friend WithEvents PanelTodo2 As Panel
    Friend WithEvents PanelTodo3 As Panel
    Friend WithEvents cmdFlds As MetroFramework.Controls.MetroButton
    Friend WithEvents txtFlds As MetroFramework.Controls.MetroTextBox
    ''' <summary>
    ''' A SplitContainer's two panels are fixed, and only its splitter position can change at run
    ''' time.
    ''' </summary>
    Friend WithEvents spt As System.Windows.Forms.SplitContainer
    Friend WithEvents cboCol As ControlLibrary.MyNoEditCbo
    Friend WithEvents cboTab As ControlLibrary.MyNoEditCbo
    Friend WithEvents chkBatchDealWi As MetroFramework.Controls.MetroCheckBox
    Friend WithEvents chkPrintRead As MetroFramework.Controls.MetroCheckBox
    ''' <summary>
    ''' SearchBoxControl is a ControlLibrary type. It is the only field of that type in this class.
    ''' </summary>
    Friend WithEvents uo_EffectSearchBox As ControlLibrary.SearchBoxControl
    Friend WithEvents cboSendBackTask As ControlLibrary.MyNoEditCbo
    Friend WithEvents panelMessage6 As System.Windows.Forms.Panel
    Friend WithEvents PanelTodo6 As System.Windows.Forms.Panel
    Friend WithEvents cmdMessage6 As MetroFramework.Controls.MetroButton
    Friend WithEvents LblMessage6 As MetroFramework.Controls.MetroLabel
    Friend WithEvents txtMessage6 As MetroFramework.Controls.MetroTextBox
    Friend WithEvents chkIfMsg6 As MetroFramework.Controls.MetroCheckBox
    ''' <summary>
    ''' VB identifiers ignore case, so this lowercase p8 would clash with any member named P8 in any
    ''' part of the class.
    ''' </summary>
    Friend WithEvents p8 As System.Windows.Forms.TabPage
    Friend WithEvents GroupBox2 As ControlLibrary.MyGroupBox
    Friend WithEvents chkSubmitByMail As MetroFramework.Controls.MetroCheckBox
    ''' <summary>
    ''' A second TabControl, declared separately from SSTab1.
    ''' </summary>
    Friend WithEvents tabMessage As System.Windows.Forms.TabControl
    Friend WithEvents pnlInner As System.Windows.Forms.Panel
    Friend WithEvents MetroLabel1 As MetroFramework.Controls.MetroLabel
    Friend WithEvents cmdDefault2 As MetroFramework.Controls.MetroButton
    Friend WithEvents cmdDefault3 As MetroFramework.Controls.MetroButton
    Friend WithEvents cmdDefault4 As MetroFramework.Controls.MetroButton
    Friend WithEvents cmdDefault5 As MetroFramework.Controls.MetroButton
    Friend WithEvents cmdDefault6 As MetroFramework.Controls.MetroButton
    Friend WithEvents chkOtherVisible As MetroFramework.Controls.MetroCheckBox
    Friend WithEvents chkAll As MetroFramework.Controls.MetroCheckBox
    Friend WithEvents btnSelectProc As MetroFramework.Controls.MetroButton
    Friend WithEvents txtTransProc As MetroFramework.Controls.MetroTextBox
    ''' <summary>
    ''' These three MetroRadioButtons exclude each other only if they share one parent control.
    ''' </summary>
    Friend WithEvents rdoSelectTask As MetroFramework.Controls.MetroRadioButton
    Friend WithEvents rdoStarter As MetroFramework.Controls.MetroRadioButton
    Friend WithEvents rdoSender As MetroFramework.Controls.MetroRadioButton
    Friend WithEvents btnSelectUser As MetroFramework.Controls.MetroButton
    Friend WithEvents txtUserName As MetroFramework.Controls.MetroTextBox
    Friend WithEvents _chkAuthType_3 As MetroFramework.Controls.MetroCheckBox
    ''' <summary>
    ''' The pair of pickers with suffixes 0 and 1 follows the same numbering as the remind fields
    ''' above.
    ''' </summary>
    Friend WithEvents dtRemindTime1 As DateTimePicker
    Friend WithEvents dtRemindTime0 As DateTimePicker
    Friend WithEvents Label15 As Label
    Friend WithEvents chkRmdTime As MetroFramework.Controls.MetroCheckBox
    ''' <summary>
    ''' NumericUpDown returns Value as a Decimal kept between Minimum and Maximum, which default to
    ''' 0 and 100. An integer count must be converted from that Decimal.
    ''' </summary>
    Friend WithEvents txtPrintTimes As NumericUpDown
    Friend WithEvents lblPrintTimes1 As MetroFramework.Controls.MetroLabel
    Friend WithEvents lblPrintTimes As MetroFramework.Controls.MetroLabel
    Friend WithEvents btnMatch As MetroFramework.Controls.MetroButton
    Friend WithEvents chkAuthAnd As MetroFramework.Controls.MetroCheckBox
    Friend WithEvents btnTest As MetroFramework.Controls.MetroButton
    ''' <summary>
    ''' This group collects the test inputs: a text box plus three user text boxes, each with its
    ''' own select button.
    ''' </summary>
    Friend WithEvents grpTest As ControlLibrary.MyGroupBox
    Friend WithEvents Label17 As Label
    Friend WithEvents Label18 As Label
    Friend WithEvents btnSelTestUserSender As MetroFramework.Controls.MetroButton
    Friend WithEvents txtInputVal As MetroFramework.Controls.MetroTextBox
    Friend WithEvents txtTestUserSender As MetroFramework.Controls.MetroTextBox
    Friend WithEvents Label14 As Label
    Friend WithEvents btnSelTestUserCreater As MetroFramework.Controls.MetroButton
    Friend WithEvents txtTestUserCreater As MetroFramework.Controls.MetroTextBox
    Friend WithEvents Label19 As Label
    Friend WithEvents btnSelTestUserCom As MetroFramework.Controls.MetroButton
    Friend WithEvents txtTestUserCom As MetroFramework.Controls.MetroTextBox
    ''' <summary>
    ''' A second MyGrid field, separate from grdRuleRead, grdRuleWrite and grdTrans.
    ''' </summary>
    Friend WithEvents grdFlds As ControlLibrary.MyGrid
    Friend WithEvents chkTodoUserCanDel As MetroFramework.Controls.MetroCheckBox
    ''' <summary>
    ''' Each of these MetroCheckBoxes holds its own Checked state. Any dependency between them and
    ''' chkAutoSubmit or chkCommitByData exists only if event handlers enforce it.
    ''' </summary>
    Friend WithEvents chkAutoSubmitExecRuleQry As MetroFramework.Controls.MetroCheckBox
    Friend WithEvents chkCommitByDataExecRuleQry As MetroFramework.Controls.MetroCheckBox
    Friend WithEvents chkSenderIsSelfAutoCommit As MetroFramework.Controls.MetroCheckBox
End Class
End Namespace
