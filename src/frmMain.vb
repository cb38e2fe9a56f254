' Main application window that holds the menu, function-flow, search and tabbed-document controls,
' along with the state fields behind them. On load it registers itself as an application-wide
' message filter, stamps _LastActive with the current time, fills the user and environment labels
' from the COM_Kit global variables and applies the chosen language resources. While the form is
' open, PreFilterMessage refreshes _LastActive on every key press or left or right mouse press.
' Closing the form removes the filter and ends the application, so the filter and the form live
' exactly as long as each other.
Imports System.Windows.Forms
Imports System.Data
Imports System.IO
Imports System.XML
Imports iMESClientHandler.clsCommand
Imports iMESClientHandler.clsClientHandler
Imports iMESClientHandler.ClientCommand
Imports iMESClientHandler.clsClientData
Imports iMESException.ExceptionManager

Imports MESSeries.FRM
Imports iMESClientHandler

Imports System.Drawing.Color
Imports System.Drawing
Imports System.ComponentModel
Imports Infragistics
Imports Infragistics.Win.UltraWinExplorerBar
Imports Infragistics.Win.UltraWinTree
Imports Infragistics.Win.UltraWinTabbedMdi
Imports System.Configuration
Imports iMESException
Imports System.Threading
Imports System.Web
Imports System.Web.Services.Protocols
Imports Infragistics.Win

Imports System.Runtime.InteropServices

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class frmMain
    Inherits System.Windows.Forms.Form
    Implements System.Windows.Forms.IMessageFilter

    ''' <summary>
    ''' InitializeComponent creates every control declared below, so anything that touches a
    ''' control, such as the Logo2 property, works only after this constructor has run.
    ''' </summary>
    Public Sub New()
        InitializeComponent()
    End Sub

    'Form 覆寫 Dispose 以清除元件清單。
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            ' The designer container is disposed only on an explicit Dispose call, not during
            ' finalization, because by then the managed components may already have been
            ' collected.
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            ' The base Dispose is in Finally so the form's own window and handles are still
            ' released even if disposing the components throws.
            MyBase.Dispose(disposing)
        End Try
    End Sub

    '為 Windows Form 設計工具的必要項
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' These designer-generated control fields are WithEvents so that Handles clauses can attach
    ''' event handlers to them; renaming one breaks every Handles clause that names it.
    ''' </summary>
    Friend WithEvents UltraFormManager1 As Infragistics.Win.UltraWinForm.UltraFormManager
    Friend WithEvents _frmMain_UltraFormManager_Dock_Area_Left As Infragistics.Win.UltraWinForm.UltraFormDockArea
    Friend WithEvents _frmMain_UltraFormManager_Dock_Area_Right As Infragistics.Win.UltraWinForm.UltraFormDockArea
    Friend WithEvents _frmMain_UltraFormManager_Dock_Area_Top As Infragistics.Win.UltraWinForm.UltraFormDockArea
    Friend WithEvents _frmMain_UltraFormManager_Dock_Area_Bottom As Infragistics.Win.UltraWinForm.UltraFormDockArea
    Friend WithEvents pnlFunctionFlow As Infragistics.Win.Misc.UltraPanel
    Friend WithEvents pnlLeft As Infragistics.Win.Misc.UltraPanel
    Friend WithEvents uebFunctionMenu As Infragistics.Win.UltraWinExplorerBar.UltraExplorerBar
    Friend WithEvents tvwFunctionMenu As Infragistics.Win.UltraWinTree.UltraTree
    Friend WithEvents cmsMenu As System.Windows.Forms.ContextMenuStrip
    Friend WithEvents mitMenuAddFavourite As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mitMenuDel As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mitMenuKey As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolTip1 As System.Windows.Forms.ToolTip
    Friend WithEvents picReturn As System.Windows.Forms.PictureBox
    Friend WithEvents tmrIdle As System.Windows.Forms.Timer
    Friend WithEvents adfFunctionFlow As Lassalle.Flow.AddFlow
    Friend WithEvents tmrRefresh As System.Windows.Forms.Timer
    Friend WithEvents UltraPanel1 As Infragistics.Win.Misc.UltraPanel
    Friend WithEvents UltraPanel2 As Infragistics.Win.Misc.UltraPanel
    Friend WithEvents UltraExplorerBar3 As Infragistics.Win.UltraWinExplorerBar.UltraExplorerBar
    Friend WithEvents lblMenuItem_Disable As System.Windows.Forms.Label
    Friend WithEvents pnlMenu As Infragistics.Win.Misc.UltraPanel
    Friend WithEvents UltraStatusBar1 As Infragistics.Win.UltraWinStatusBar.UltraStatusBar
    Friend WithEvents utmFunction As Infragistics.Win.UltraWinTabbedMdi.UltraTabbedMdiManager
    Friend WithEvents UltraSplitter3 As Infragistics.Win.Misc.UltraSplitter
    Friend WithEvents uebFunctionItem As Infragistics.Win.UltraWinExplorerBar.UltraExplorerBar
    Friend WithEvents mitMenuKey_NewWindow As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents UltraSplitter1 As Infragistics.Win.Misc.UltraSplitter
    Friend WithEvents UltraToolbarsManager2 As Infragistics.Win.UltraWinToolbars.UltraToolbarsManager
    Friend WithEvents pnlTitle As Infragistics.Win.Misc.UltraPanel
    Friend WithEvents pnlMenu_Right As Infragistics.Win.Misc.UltraPanel
    Friend WithEvents UltraFlowLayoutManager1 As Infragistics.Win.Misc.UltraFlowLayoutManager
    Friend WithEvents btnFunctionMemory As Infragistics.Win.Misc.UltraButton
    Friend WithEvents btnFunctionMenu As Infragistics.Win.Misc.UltraButton
    Friend WithEvents btnFunctionFlow As Infragistics.Win.Misc.UltraButton
    Friend WithEvents lblUser As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents pnlTitle_Btn As Infragistics.Win.Misc.UltraPanel
    Private WithEvents _ClientArea_Toolbars_Dock_Area_Left As Infragistics.Win.UltraWinToolbars.UltraToolbarsDockArea
    Private WithEvents _ClientArea_Toolbars_Dock_Area_Right As Infragistics.Win.UltraWinToolbars.UltraToolbarsDockArea
    Private WithEvents _ClientArea_Toolbars_Dock_Area_Bottom As Infragistics.Win.UltraWinToolbars.UltraToolbarsDockArea
    Private WithEvents _ClientArea_Toolbars_Dock_Area_Top As Infragistics.Win.UltraWinToolbars.UltraToolbarsDockArea
    Friend WithEvents lblEnvironment As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents txtHotKey As Infragistics.Win.UltraWinEditors.UltraTextEditor
    Friend WithEvents lblShortcut As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents cboLanguageMode As Infragistics.Win.UltraWinEditors.UltraComboEditor
    Friend WithEvents UltraFlowLayoutManager2 As Infragistics.Win.Misc.UltraFlowLayoutManager
    Friend WithEvents btnHome As Infragistics.Win.Misc.UltraButton
    Friend WithEvents lblTitle1 As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents lblTitle2 As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents pnlDivider As Infragistics.Win.Misc.UltraPanel
    Friend WithEvents picBack As Infragistics.Win.UltraWinEditors.UltraPictureBox
    Friend WithEvents uebFunctionFlow As Infragistics.Win.UltraWinExplorerBar.UltraExplorerBar
    Friend WithEvents pnlStart As Infragistics.Win.Misc.UltraPanel
    Friend WithEvents lblLogo2 As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents lblLogo1 As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents picBackground As Infragistics.Win.UltraWinEditors.UltraPictureBox
    Friend WithEvents pnlLogo As Infragistics.Win.Misc.UltraPanel
    Friend WithEvents uebFunctionMemory As Infragistics.Win.UltraWinExplorerBar.UltraExplorerBar
    Friend WithEvents mitMenuGroupAdd As ToolStripMenuItem
    Friend WithEvents mitMenuGroupDelete As ToolStripMenuItem
    Friend WithEvents mitMenuGroupRename As ToolStripMenuItem
    Friend WithEvents Panel1 As Panel
    Friend WithEvents cboSearch As Infragistics.Win.UltraWinEditors.UltraComboEditor
    Friend WithEvents pnlSearch As Infragistics.Win.Misc.UltraPanel

#Region "Declaration"
    Const BAR1_BASE_GP_COUNT As Integer = 1 'Group Item 23/Ags 2013
    Private xmlMenu As New System.Xml.XmlDocument
    '增加全局系统变量
    Private colMenuTree As New Collection                                 '用于刷新菜单
    Private lstFlow As New List(Of String())
    Private CurFlowKey As String
    Private InXml, OutXml As String
    Private strIdentity As String
    Private strParameter As String
    Private tmpStringReader As StringReader
    Private XmlData As String                       'Condition xml whiches build from controls.
    Private XmlSchema As String                     'Resultset which transform from js. for report
    Private dsTemp As New DataSet

    Private strUserPriv As String                   'Menu Data which galanced by User and Langue.
    Private strSYSFunction As String                'All the System Function List.
    Private strUserFavorite As String               'User's favorite function.
    Private strMenu_Disable As String               'Menu Setting which disable the function.
    Private strUserGroup As String

    Private strFlowBasis As String                  'Flow path  
    Private strFlowNodeBasis As String              'Node path
    Private strDragNodeKey As String                'DraggedNode's key
    Private strDragNodeText As String               'DraggedNode's text 

    Private locPicture As Point               'for picBack moving
    Private drSel() As DataRow


    ''' <summary>
    ''' Both fields are enums that start out unassigned, so they default to 0, which means
    ''' FControl.Menu and FMenuTool.Memory until code sets them.
    ''' </summary>
    Dim intActiveControl As FControl
    Dim intActiveMenuTool As FMenuTool

    ''' <summary>
    ''' This dictionary is created along with the form, while oMenuItemCollection below has no New
    ''' and stays Nothing until some code assigns it, so it must be assigned before its first use.
    ''' </summary>
    Private oKeySYSFlow As New Dictionary(Of String, String)               'Key SYSFlow

    Private oMenuItemCollection As Dictionary(Of String, String)

    Private blnLogout As Boolean = False

    ''' <summary>
    ''' Windows message to a capture mouse or keyboard 
    ''' </summary>
    ''' <remarks></remarks>
    '''   This field is used to identify the key down message
    Public Const WM_KEYDOWN As Integer = 256
    ''' <summary>
    ''' Windows message to a capture left mouse-link message 
    ''' </summary>
    ''' <remarks></remarks>
    '''   This field is used to identify the mouse left button.
    Public Const WM_LBUTTONDOWN As Integer = 513

    ''' <summary>
    ''' Windows message to a capture right mouse-link message 
    ''' </summary>
    ''' <remarks></remarks>
    '''   This field is used to identify the mouse right button.
    Public Const WM_RBUTTONDOWN As Integer = 516

#End Region

#Region "Form Method"
    'Add Idle Time Track
    Private _LastActive As DateTime
    Private _IdleTime As Integer = -1
    Private _IdleMode As Integer = 0
    Private _IsBillboardGroupUser As Boolean = False
    ''' <summary>
    ''' The values are given explicitly, so the default 0 of an unassigned field is Menu, and
    ''' casting an Integer gives a stable member.
    ''' </summary>
    Private Enum FControl As Integer
        Menu = 0
        Flow = 1
    End Enum
    ''' <summary>
    ''' As with FControl, 0 maps to Memory, so an unassigned FMenuTool field reads as Memory.
    ''' </summary>
    Private Enum FMenuTool As Integer
        Memory = 0
        Menu = 1
        Flow = 2
    End Enum

    Private _SelectMenu As String = ""
    Private _Splitter1Down As Boolean = False   '最后一次拖动聚焦在哪个Splitter上，TRUE Menu & Content Flow     :    FALSE Menu & Content(Tab)
    Private _ShowContentMenuStrip As Boolean = False
    ''' <summary>
    ''' Starting at -1 puts the value outside any zero-based list position.
    ''' </summary>
    Private _FlowSelectIndex As Integer = -1
    Private _MenuCollapsed As Boolean = False
    Private _MenuWidth As Integer = -1
    Private _MenuPrivVisualMode As Integer = 2                ' 0.All like diasble 1.All like disenable  2.show

    ''' <summary>
    ''' _MenuItemText is created empty along with the form, and its selection index starts at 0.
    ''' </summary>
    Private _MenuItemText As New List(Of cboSearchItem)
    Private _CboSearchSelectIndex As Integer = 0
    Private _AllowOpenSameform As Integer = 0
    ''' <summary>
    ''' Form instances are keyed by string, and Dictionary.Add throws on a duplicate key, so adding
    ''' a form needs a ContainsKey check or the indexer.
    ''' </summary>
    Private dicOpenForms As New Dictionary(Of String, Form)
    ''' <summary>
    ''' DF_GROUP holds the group name "DEFAULT".
    ''' </summary>
    Private Const DF_GROUP As String = "DEFAULT"
#End Region
#Region "Form Event"
    ''' <summary>
    ''' The environment's display name, chosen in the login window; it shows in lblLogo2.
    ''' </summary>
    Public Property Logo2 As String
        Get
            ' The text is read straight from the label with no separate copy, so the getter
            ' returns whatever lblLogo2 shows at that moment.
            Return lblLogo2.Text
        End Get
        Set(value As String)
            ' Setting the text writes to the label at once, which works even before the form is
            ' shown because the constructor has already built lblLogo2.
            lblLogo2.Text = value
        End Set
    End Property

    Private Sub frmMain_Load(ByVal sender As Object, ByVal e As EventArgs) Handles Me.Load
        ' Application.AddMessageFilter hooks the message loop of this thread, so PreFilterMessage
        ' sees input aimed at any window on it, not only this form.
        Application.AddMessageFilter(Me)
        ' Activity is counted from the moment the window loads, so the idle time starts at zero
        ' rather than at some earlier default DateTime.
        _LastActive = Now
        ' Both labels are filled from shared global variables, which must be set before this form
        ' loads or the labels show their stale values.
        lblUser.Text = COM_Kit.clsGlobalVariables.gUserName
        lblEnvironment.Text = COM_Kit.clsGlobalVariables.gSettingMode
        ' Language resources are applied last, after the label texts are set, and they use the
        ' language mode held in the global settings.
        COM_Kit.clsKit.ExeChangeResource(Me, COM_Kit.clsGlobalVariables.gLanguageMode)
    End Sub

    Private Sub frmMain_Shown(ByVal sender As Object, ByVal e As EventArgs) Handles Me.Shown
        ' Shown fires after the first display, when the controls are visible and can take focus;
        ' calling Focus during Load has no effect because the form is not yet visible.
        txtHotKey.Focus()
    End Sub

    Private Sub frmMain_KeyPress(ByVal sender As Object, ByVal e As KeyPressEventArgs) Handles Me.KeyPress
        ' Pressing Enter becomes a Tab keystroke, so focus moves to the next control in tab order.
        ' SendKeys.Send queues the key to the active application.
        If e.KeyChar = ControlChars.Cr Then
            SendKeys.Send("{TAB}")
        End If
    End Sub

    ''' <summary>
    ''' The login window only hides itself, so closing the main window ends the program.
    ''' </summary>
    Private Sub frmMain_FormClosed(ByVal sender As Object, ByVal e As FormClosedEventArgs) Handles Me.FormClosed
        ' The filter is removed before Application.Exit, so the message loop stops calling into a
        ' form that is closing.
        Application.RemoveMessageFilter(Me)
        ' Application.Exit closes all open forms and stops the message loops, and it also ends a
        ' login window that is hidden rather than closed.
        Application.Exit()
    End Sub

    ''' <summary>
    ''' Notes the time of the last key or mouse press in _LastActive; no message is swallowed.
    ''' </summary>
    Public Function PreFilterMessage(ByRef m As Message) As Boolean Implements IMessageFilter.PreFilterMessage
        ' Only key down and left or right button down count as activity. Mouse moves, wheel turns,
        ' middle clicks and key releases do not, so a user who only moves the mouse for ten
        ' minutes leaves _LastActive ten minutes old.
        If m.Msg = WM_KEYDOWN OrElse m.Msg = WM_LBUTTONDOWN OrElse m.Msg = WM_RBUTTONDOWN Then
            _LastActive = Now
        End If
        ' PreFilterMessage has to keep returning False here; a True result would drop the message
        ' before it reached its control and block all keyboard and mouse input.
        Return False
    End Function
#End Region
End Class
