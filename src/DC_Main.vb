Option Strict On
Option Explicit On

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()>
Partial Public Class DC_Main
    Inherits System.Windows.Forms.Form

#Region " Windows Form Designer generated code "

    ''' <summary>
    ''' All control fields below start as Nothing, so any setup added to this constructor must come
    ''' after InitializeComponent or it will hit null references.
    ''' </summary>
    Public Sub New()
        InitializeComponent()
    End Sub

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()>
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' Finally makes the base Dispose run even if disposing the component container throws;
        ' without it the form's own handle and resources would not be released on that path.
        Try
            ' Disposing is False when the call comes from the finalizer, and other managed objects
            ' must not be touched then, so the container is disposed only on the True path. The
            ' Nothing check covers a form whose container was never created.
            If disposing AndAlso _components IsNot Nothing Then
                _components.Dispose()
            End If
        Finally
            ' This stays last so the base form is cleaned up after the components it hosts.
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Required by the Windows Form Designer
    Private _components As System.ComponentModel.IContainer

    Friend WithEvents StatusStrip1 As System.Windows.Forms.StatusStrip
    Friend WithEvents TabControl1 As System.Windows.Forms.TabControl
    Friend WithEvents TabPageDupes As System.Windows.Forms.TabPage
    Friend WithEvents ToolStrip1 As System.Windows.Forms.ToolStrip
    Friend WithEvents tsAboutBtn As System.Windows.Forms.ToolStripButton
    Friend WithEvents tsSelAsst As System.Windows.Forms.ToolStripButton
    Friend WithEvents tsRemoveFilesBtn As System.Windows.Forms.ToolStripButton
    Friend WithEvents tsImagePrevBtn As System.Windows.Forms.ToolStripButton
    Friend WithEvents ListView1 As System.Windows.Forms.ListView
    Friend WithEvents StatusLbl1 As System.Windows.Forms.ToolStripStatusLabel
    Friend WithEvents FolderBrowserDialog1 As System.Windows.Forms.FolderBrowserDialog
    Friend WithEvents ImageList1 As System.Windows.Forms.ImageList
    Friend WithEvents CTMenu1 As System.Windows.Forms.ContextMenuStrip
    Friend WithEvents ct1_incexc_path As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ct1_remfolder As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ct1_clearall As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ShowSummaryBtn As System.Windows.Forms.Button
    Friend WithEvents TabPageScan As System.Windows.Forms.TabPage
    Friend WithEvents GroupBox4 As System.Windows.Forms.GroupBox
    Friend WithEvents DateMaxTxt As System.Windows.Forms.DateTimePicker
    Friend WithEvents DateMinTxt As System.Windows.Forms.DateTimePicker
    Friend WithEvents GroupBox3 As System.Windows.Forms.GroupBox
    Friend WithEvents FileSizeChk As System.Windows.Forms.CheckBox
    Friend WithEvents GroupBox2 As System.Windows.Forms.GroupBox
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents ExcLbl As System.Windows.Forms.Label
    Friend WithEvents IncLbl As System.Windows.Forms.Label
    Friend WithEvents GroupBoxFolderList As System.Windows.Forms.GroupBox
    Friend WithEvents MyTreeView As System.Windows.Forms.TreeView
    Friend WithEvents GroupBoxFolderScan As System.Windows.Forms.GroupBox
    Friend WithEvents ToolTip1 As System.Windows.Forms.ToolTip
    Friend WithEvents NoScanLbl As System.Windows.Forms.Label
    Friend WithEvents CtMenuMain As System.Windows.Forms.ContextMenuStrip
    Friend WithEvents ViewExecuteFileToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents OpenContainingFolderInExplorerToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator1 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents MarkFileToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents InvertMarkedFilesToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator3 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ToolStripSeparator4 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ToolStripSeparator0 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents PropertiesToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator2 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ToolStripMenuItemRename As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripMenuItemUnHardlink As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mReadTags As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mCountHardLinks As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripMenuItemRefresh As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents TsExitBtn As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripMenuItemDropSel As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mRemoveOrphans As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents DC_LogoPic As System.Windows.Forms.PictureBox
    Friend WithEvents ToolStripSeparator5 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents mRefreshList As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ViewAllBtn As System.Windows.Forms.Button
    Friend WithEvents ViewTagsBtn As System.Windows.Forms.Button
    Friend WithEvents QuickColLbl As System.Windows.Forms.Label
    Friend WithEvents SelStatusLabel As System.Windows.Forms.ToolStripStatusLabel
    Friend WithEvents MarkStatusLabel As System.Windows.Forms.ToolStripStatusLabel
    Friend WithEvents ClearAllToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents SelectionAssistantToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mFuzzyText As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mFuzzySimilar As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mSoundAlike As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripMenuItemDropMarked As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator6 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents mRecycleBin As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents MoreOptionsToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents PictureBox3 As System.Windows.Forms.PictureBox
    Friend WithEvents iconNote As System.Windows.Forms.PictureBox
    Friend WithEvents DateRadioButton3 As System.Windows.Forms.RadioButton
    Friend WithEvents DateRadioButton2 As System.Windows.Forms.RadioButton
    Friend WithEvents DateRadioButton1 As System.Windows.Forms.RadioButton
    Friend WithEvents MarkSubMenu As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents MarkFolderMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents MarkFolderTreeMenuItem2 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents MarkTypeToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents UnMarkSubMenu As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents MarkMasterFolder As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents MarkMasterFolderSubs As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents UnMarkAllbyType As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents UnmarkAllFolder As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents UnmarkAllFolderTree As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents UnmarkMasterFolder As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents UnmarkMasterFolderSubs As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents OpenFileDialog1 As System.Windows.Forms.OpenFileDialog
    Friend WithEvents SaveFileDialog1 As System.Windows.Forms.SaveFileDialog
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents VersionLbl As System.Windows.Forms.Label
    Friend WithEvents TsStartScan As System.Windows.Forms.ToolStripButton
    Friend WithEvents MarkAllSelectedToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents UnmarkAllSelectedToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mFollowReparse As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator7 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ct1_ManualEnter As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator8 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ToolStripSeparator9 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ViewGroupsBtn As System.Windows.Forms.Button
    Friend WithEvents ViewImgTagsBtn As System.Windows.Forms.Button
    Friend WithEvents tsMoreOptsBtn As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripSeparator10 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ToolStripSeparator11 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents mReadImageTags As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents JumpNextMarked As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents JumpPrevMarked As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator12 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents RefreshFolderTreeBtn As System.Windows.Forms.Button
    Friend WithEvents EnterManualBtn As System.Windows.Forms.Button
    Friend WithEvents ToolStripProgressBar1 As System.Windows.Forms.ToolStripProgressBar
    Friend WithEvents AllGrpsSelBtn As System.Windows.Forms.Button
    Friend WithEvents Label1 As System.Windows.Forms.Label

#End Region

#Region "Variables"

    ''' <summary>
    ''' This public flag starts True, and any code in or outside the form can change it.
    ''' </summary>
    Public AllowListChkUpdate As Boolean = True
    ''' <summary>
    ''' No array is allocated here, so this stays Nothing until assigned. Indexing or reading Length
    ''' before then throws a NullReferenceException. Any code that assigns it must size the array
    ''' for every index it later reads.
    ''' </summary>
    Public ColHidden As Boolean()
    ''' <summary>
    ''' This is a plain public counter with nothing in this class tying it to the list's actual
    ''' check state. Every code path that changes a checked item must update it, or it will drift.
    ''' </summary>
    Public ListCheckedCount As Integer = 0
    ''' <summary>
    ''' This starts False and nothing in this file sets it. Code that checks it sees False until
    ''' some other part of the class assigns True.
    ''' </summary>
    Private _isInitialized As Boolean = False
    ''' <summary>
    ''' This stays Nothing until an instance is created, so any access before that throws. With
    ''' Option Strict On, items read back from this untyped ArrayList come out as Object and need an
    ''' explicit cast. Mixing element types here only fails at that cast, not when the item is
    ''' added.
    ''' </summary>
    Private _listItems As System.Collections.ArrayList
    ''' <summary>
    ''' This has the same rules as the list above. It starts as Nothing, holds untyped items, and
    ''' needs an explicit cast on every read under Option Strict On.
    ''' </summary>
    Private _pathItems As System.Collections.ArrayList
    ''' <summary>
    ''' No initializer is given, so this starts at 0, the Integer default.
    ''' </summary>
    Private _sortColumn As Integer
#End Region

End Class
