' Designer half of a Windows Forms setup dialog: it declares the tab control, group boxes and
' radio-button sets for crafting, buff bar and buff icon/text styles, plus string and flag fields
' that hold the chosen setting types, problem and ignore tracking, and the index and config file
' names. The constructor builds the controls, and Dispose releases their container.
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class TBDSetup
    Inherits System.Windows.Forms.Form

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' WithEvents lets Handles clauses bind to these controls, and assigning a new control to the
    ''' field moves those handlers to it.
    ''' </summary>
    Friend WithEvents SetupTallaTecTellaviaToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents BuffText_SmallTellavia As System.Windows.Forms.RadioButton
    Friend WithEvents BuffText_StandardTellavia As System.Windows.Forms.RadioButton
    Friend WithEvents BuffIcon_SmallTellavia As System.Windows.Forms.RadioButton
    Friend WithEvents BuffIcon_StandardTellavia As System.Windows.Forms.RadioButton
    Friend WithEvents Crafting As System.Windows.Forms.TabPage
    Friend WithEvents SetupCraftingTab As System.Windows.Forms.GroupBox
    Friend WithEvents Craft_Ignore As System.Windows.Forms.RadioButton
    Friend WithEvents Craft_Default As System.Windows.Forms.RadioButton
    Friend WithEvents Craft_MaddyCraft As System.Windows.Forms.RadioButton
    Friend WithEvents Craft_MaddyCore As System.Windows.Forms.RadioButton
    Friend WithEvents TBDSetupTabs As System.Windows.Forms.TabControl
    Friend WithEvents GroupBox7 As System.Windows.Forms.GroupBox
    Friend WithEvents BuffBar_TallaTec As System.Windows.Forms.RadioButton
    Friend WithEvents BuffBar_Normal As System.Windows.Forms.RadioButton
    Friend WithEvents BuffBar_Ignore As System.Windows.Forms.RadioButton

    ''' <summary>
    ''' One Dim declares nine String fields, and each stays Nothing until assigned.
    ''' </summary>
    Dim CraftingType, HotBarType, QuestLogType, AbilitiesType, BankSize, QuestTracker, IconBuffs, TextBuffs, GearSwitch As String
    Dim TellaviaGraphics As String
    ''' <summary>
    ''' The check runs during construction, before InitializeComponent. The relative path resolves
    ''' against the current working directory, so the result depends on where the program starts.
    ''' </summary>
    Dim TellaviaExists As Boolean = FileIO.FileSystem.FileExists("textures\TellaviaParts.tga")
    Dim Problem As Boolean = False
    Dim Unknown As Boolean = False
    Dim SomethingIgnored As Boolean = False
    Dim IgnoredString As String = ""
    Dim GamingKey As String
    Dim Version As String = "2.9"
    Dim TallaTecPath As String
    Dim TallaTecParentPath As String
    Dim BuffBar As String
    Dim IndexFileName As String = "index.xml"
    Dim BUIndexFileName As String = "Backup_index.xml"
    Dim IndexFile As String
    Dim ConfigFileName As String = "TallaTec_Config.cfg"
    Dim ConfigFile As String

    ''' <summary>
    ''' InitializeComponent fills the control fields, so nothing may touch them before it returns.
    ''' </summary>
    Public Sub New()
        InitializeComponent()
    End Sub

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' Finally guarantees the base form is disposed even if disposing the components throws.
        Try
            ' Components are released only on an explicit Dispose, never from the finalizer, and
            ' only when the container exists.
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

End Class
