' Holds the fields, construction and disposal of a Windows Forms window. Its state covers grid
' columns, private search options with their numeric thresholds, progress and timing values, a
' worker thread reference, and a preview player array. The constructor runs InitializeComponent
' first, and Dispose releases the components container before handing off to the base form.
Imports System.Threading

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class newMainFrm
    Inherits System.Windows.Forms.Form

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' These nine DataGridView text columns are declared WithEvents, so Handles clauses can attach
    ''' to their events.
    ''' </summary>
    Friend WithEvents Group As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Artist As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Album As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Title As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Genre As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Length As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents BitRate As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents FullPath As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents File_ID As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents t_marksmart As System.Windows.Forms.ToolStripSeparator

#Region "Private variables"
    Private files As New ArrayList

    Private ipFolders() As String
    Private ProgMax As Integer
    Private ProgVal As Integer
    Private TotalFiles As Integer
    Private ProgText As String
    Private checkGenre As Boolean

    Private checkTimeDiff As Boolean
    Private val_nudTimeDiff As Integer

    Private checkArtist As Boolean
    Private val_tbArtist As Integer

    Private checkTitle As Boolean
    Private val_tbTitle As Integer

    Private checkAlbumTitle As Boolean
    Private val_tbAlbumTitle As Integer

    Private checkFileName As Boolean
    Private val_tbFileName As Integer

    Private vStart As DateTime
    Private finish As DateTime

    ''' <summary>
    ''' New AudioFile(1) {} creates a two-element array (indices 0 and 1), and both slots start as
    ''' Nothing.
    ''' </summary>
    Private FileData() As AudioFile = New AudioFile(1) {}
    Private DupGroupCnt As Integer = 0
    Private SearchSim As Thread

    Private FileCnt As Long = 0
    Private DoCancel As Boolean = False

    ''' <summary>
    ''' New Preview(0) {} creates a one-element array whose only slot, index 0, starts as Nothing.
    ''' </summary>
    Private Player() As Preview = New Preview(0) {}  'preview player

    Private vFile_ID As Integer
    Private lst_selected_grp As Integer

    Private rowColor As Color = System.Drawing.Color.LightBlue
#End Region

    Public Sub New()
        InitializeComponent()
    End Sub

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' Managed components are released only on an explicit dispose, and components stays
        ' Nothing until a container is assigned.
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        ' Base disposal runs on every call, whatever the value of disposing.
        MyBase.Dispose(disposing)
    End Sub

End Class
