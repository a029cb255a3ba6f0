' A Windows Forms dialog whose layout and controls come from the designer: tool strips with
' buttons and labels, panels, table layouts, group boxes, a split container, a checked list box, a
' combo box, a text box, buttons and two radio buttons. Next to the controls it keeps four Boolean
' flags, file-name strings, a CARD.Instelling reference and two string dictionaries for other code
' to fill. The constructor builds the controls through InitializeComponent, and Dispose releases
' the component container before handing off to the base form.
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class frmInstellingenWijzigen
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' Try/Finally makes sure the base form is disposed even if disposing the component
        ' container throws.
        Try
            ' When disposing is False the call comes from the finalizer, so other managed objects
            ' must not be touched. The container can also be Nothing if no designer component was
            ' ever added to it.
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            ' The base Form disposes its child controls and releases the window handle, so this
            ' must run on every path.
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' WithEvents lets methods with Handles clauses bind to these controls' events. Friend makes
    ''' the controls reachable from the rest of the assembly. They stay Nothing until
    ''' InitializeComponent assigns them.
    ''' </summary>
    Friend WithEvents cmdTekstBestandKiesBestand As System.Windows.Forms.ToolStripButton
    Friend WithEvents cmdTekstBestandBewaren As System.Windows.Forms.ToolStripButton
    Friend WithEvents toolStripSeparator As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents toolStripSeparator1 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents cmdTekstbestandSynchroniceren As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripLabel1 As System.Windows.Forms.ToolStripLabel
    Friend WithEvents lblTeVertalenFile As System.Windows.Forms.ToolStripLabel
    Friend WithEvents lblAantalTeVertalen As System.Windows.Forms.ToolStripLabel
    Friend WithEvents ToolStripSeparator2 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ToolStrip2 As System.Windows.Forms.ToolStrip
    Friend WithEvents lblAantalOrigineel As System.Windows.Forms.ToolStripLabel
    Friend WithEvents ToolStripSeparator3 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents lblOrgineleFile As System.Windows.Forms.ToolStripLabel
    Friend WithEvents GroupBox2 As System.Windows.Forms.GroupBox
    Friend WithEvents GroupBox4 As System.Windows.Forms.GroupBox
    Friend WithEvents Panel2 As System.Windows.Forms.Panel
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents TableLayoutPanel1 As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents TableLayoutPanel2 As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents Panel5 As System.Windows.Forms.Panel
    Friend WithEvents Panel3 As System.Windows.Forms.Panel
    Friend WithEvents TableLayoutPanel3 As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents Panel7 As System.Windows.Forms.Panel
    Friend WithEvents chkListBoxObjecten As System.Windows.Forms.CheckedListBox
    Friend WithEvents Panel8 As System.Windows.Forms.Panel
    Friend WithEvents SplitContainer2 As System.Windows.Forms.SplitContainer
    Friend WithEvents ToolStrip3 As System.Windows.Forms.ToolStrip
    Friend WithEvents cmdOpslaanIniFile As System.Windows.Forms.ToolStripButton
    Friend WithEvents toolStripSeparator4 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents toolStripSeparator5 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents cmdVerversIniFile As System.Windows.Forms.ToolStripButton
    Friend WithEvents Panel9 As System.Windows.Forms.Panel
    Friend WithEvents Panel10 As System.Windows.Forms.Panel
    Friend WithEvents Panel11 As System.Windows.Forms.Panel
    Friend WithEvents TextBoxSturing As System.Windows.Forms.TextBox
    Friend WithEvents ToolStrip4 As System.Windows.Forms.ToolStrip
    Friend WithEvents Panel13 As System.Windows.Forms.Panel
    Friend WithEvents Panel12 As System.Windows.Forms.Panel
    Friend WithEvents lblAantalAanzichten As System.Windows.Forms.Label
    Friend WithEvents cmdUitlegIniFile As System.Windows.Forms.Button
    Friend WithEvents Panel6 As System.Windows.Forms.Panel
    Friend WithEvents ToolStrip5 As System.Windows.Forms.ToolStrip
    Friend WithEvents cboObjecten As System.Windows.Forms.ToolStripComboBox
    Friend WithEvents cmdCompileObjectenFile As System.Windows.Forms.ToolStripButton
    Friend WithEvents cmdBewaren As System.Windows.Forms.Button
    Friend WithEvents Panel14 As System.Windows.Forms.Panel
    Friend WithEvents optInitialTechnicalViewSettingsGeen As System.Windows.Forms.RadioButton
    Friend WithEvents optInitialNonTechnicalViewSettingsGeen As System.Windows.Forms.RadioButton

    ''' <summary>
    ''' The field initializers run before the constructor body, so all four flags are False when
    ''' InitializeComponent executes.
    ''' </summary>
    Private tekstFileIngelezen As Boolean = False
    Private iniFileIngelezen As Boolean = False
    Private SturingFileIngelezen As Boolean = False
    Private ObjectenFilesIngelezen As Boolean = False

    'Tijdelijk
    Public IniFileNaam As String
    ''' <summary>
    ''' This field, IniFileNaam and the other file-name strings are Nothing until some code assigns
    ''' them, so readers must expect Nothing.
    ''' </summary>
    Private IniFileBestandsNaam As String
    Private Instelling As CARD.Instelling

    'Teksten
    Private BestandsNaamTekstFileOrgineel As String
    Private BestandsNaamTekstFileGewijzigd As String
    ''' <summary>
    ''' Neither dictionary is created here; they stay Nothing until assigned. Because they are
    ''' Public, other code can replace them as well as change their contents.
    ''' </summary>
    Public TekstenTekstFileOrgineel As Dictionary(Of String, String)
    Public TekstenTekstFileGewijzigd As Dictionary(Of String, String)

    ''' <summary>
    ''' Any code that reaches the controls must run after InitializeComponent, because before that
    ''' call every control field is still Nothing.
    ''' </summary>
    Public Sub New()
        InitializeComponent()
    End Sub

End Class
