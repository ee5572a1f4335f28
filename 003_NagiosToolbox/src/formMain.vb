' Declares the main window as a Windows Forms form whose controls and helper components are held
' in Friend WithEvents fields, so event handlers written with Handles clauses attach to whatever
' object each field holds. The fields group into a top-level tab control with update, servers, log
' and settings pages, and a nested settings tab control with account, destination-host,
' application and Nagios-server pages. The constructor builds everything through
' InitializeComponent. Dispose releases the shared components container before handing off to the
' base form's cleanup.
<Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class formMain
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Container for non-visual components registered with the form. It stays Nothing if none are
    ''' registered, which is why Dispose checks it before use.
    ''' </summary>
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' Because the field is WithEvents, assigning it a different object detaches Handles-clause
    ''' handlers from the old object and attaches them to the new one.
    ''' </summary>
    Friend WithEvents tabstripMain As System.Windows.Forms.TabControl
    Friend WithEvents tabUpdate As System.Windows.Forms.TabPage
    Friend WithEvents tabSettings As System.Windows.Forms.TabPage
    Friend WithEvents UpdateWhat As System.Windows.Forms.GroupBox
    Friend WithEvents radioUpdatePlugins As System.Windows.Forms.RadioButton
    Friend WithEvents radioUpdateConfig As System.Windows.Forms.RadioButton
    Friend WithEvents radioUpdateAll As System.Windows.Forms.RadioButton
    Friend WithEvents grpUpdateAmount As System.Windows.Forms.GroupBox
    Friend WithEvents radioUpdateMultipleHosts As System.Windows.Forms.RadioButton
    Friend WithEvents radioUpdateSingleHost As System.Windows.Forms.RadioButton
    Friend WithEvents ToolTips As System.Windows.Forms.ToolTip
    Friend WithEvents FolderBrowserDialog As System.Windows.Forms.FolderBrowserDialog
    Friend WithEvents OpenFileDialog As System.Windows.Forms.OpenFileDialog
    Friend WithEvents tabLog As System.Windows.Forms.TabPage
    ''' <summary>
    ''' A Windows service controller held as a form component, so it is reachable from event
    ''' handlers like any control field.
    ''' </summary>
    Friend WithEvents ServiceController As System.ServiceProcess.ServiceController
    Friend WithEvents txtLocalLogfile As System.Windows.Forms.TextBox
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents lstLog As System.Windows.Forms.ListBox
    Friend WithEvents btnBrowseLogfile As System.Windows.Forms.Button
    Friend WithEvents btnClearLogfile As System.Windows.Forms.Button
    Friend WithEvents PictureBox1 As System.Windows.Forms.PictureBox
    Friend WithEvents PictureBox2 As System.Windows.Forms.PictureBox
    Friend WithEvents tabServers As System.Windows.Forms.TabPage
    ''' <summary>
    ''' The eight column fields below belong to this grid. The Use and Member1 columns are check-box
    ''' columns, and the rest are text columns, so their cell values differ in type.
    ''' </summary>
    Friend WithEvents DataGridViewServers As System.Windows.Forms.DataGridView
    Friend WithEvents SaveFileDialog As System.Windows.Forms.SaveFileDialog
    Friend WithEvents FormMainBindingSource As System.Windows.Forms.BindingSource
    Friend WithEvents comboSingleHost As System.Windows.Forms.ComboBox
    Friend WithEvents radioUpdateService As System.Windows.Forms.RadioButton
    ''' <summary>
    ''' A grid context menu whose items (toggle, clear, set all, insert admin) are separate
    ''' WithEvents fields, each able to carry its own Click handler.
    ''' </summary>
    Friend WithEvents ContextMenuGridUse As System.Windows.Forms.ContextMenuStrip
    Friend WithEvents tsToggleAllUse As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents tsClearUse As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents tsSetAllUse As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents tsseperator As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents tsInsertAdminUse As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents btnSingleStatus As System.Windows.Forms.Button
    Friend WithEvents tabSettingsSub As System.Windows.Forms.TabControl
    Friend WithEvents TabSettingsAccount As System.Windows.Forms.TabPage
    Friend WithEvents TabSettingsDestinationHost As System.Windows.Forms.TabPage
    Friend WithEvents TabSettingsApplication As System.Windows.Forms.TabPage
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents txtPassword As System.Windows.Forms.TextBox
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents txtDomain As System.Windows.Forms.TextBox
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents txtUsername As System.Windows.Forms.TextBox
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents GroupBox2 As System.Windows.Forms.GroupBox
    Friend WithEvents txtServiceFilename As System.Windows.Forms.TextBox
    Friend WithEvents Label15 As System.Windows.Forms.Label
    Friend WithEvents txtCfgFile As System.Windows.Forms.TextBox
    Friend WithEvents Label14 As System.Windows.Forms.Label
    Friend WithEvents txtPath As System.Windows.Forms.TextBox
    Friend WithEvents Label12 As System.Windows.Forms.Label
    Friend WithEvents txtlogfile As System.Windows.Forms.TextBox
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents txtServiceName As System.Windows.Forms.TextBox
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents GroupBox5 As System.Windows.Forms.GroupBox
    Friend WithEvents chkNotifications As System.Windows.Forms.CheckBox
    Friend WithEvents TabSettingsNagiosserver As System.Windows.Forms.TabPage
    Friend WithEvents txtNagiosServer As System.Windows.Forms.TextBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents btnBrowseLocalNagiosDirectory As System.Windows.Forms.Button
    Friend WithEvents txtLocalNagiosDir As System.Windows.Forms.TextBox
    Friend WithEvents Label4 As System.Windows.Forms.Label
    ''' <summary>
    ''' A directory searcher from System.DirectoryServices, declared as a component so its settings
    ''' can be held on the form.
    ''' </summary>
    Friend WithEvents ADSearch As System.DirectoryServices.DirectorySearcher
    Friend WithEvents Label16 As System.Windows.Forms.Label
    Friend WithEvents cmbUseDriveLetter As System.Windows.Forms.ComboBox
    Friend WithEvents GroupBox4 As System.Windows.Forms.GroupBox
    Friend WithEvents txtLinuxPath As System.Windows.Forms.TextBox
    Friend WithEvents Label19 As System.Windows.Forms.Label
    ''' <summary>
    ''' Like txtPassword, this is an ordinary TextBox field. The type alone gives it no masking or
    ''' protection of the text it holds.
    ''' </summary>
    Friend WithEvents txtCopyEXEPassword As System.Windows.Forms.TextBox
    Friend WithEvents Label31 As System.Windows.Forms.Label
    Friend WithEvents Label30 As System.Windows.Forms.Label
    Friend WithEvents btnGetIPs As System.Windows.Forms.Button
    Friend WithEvents colUse As System.Windows.Forms.DataGridViewCheckBoxColumn
    Friend WithEvents colServer As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents colMember1 As System.Windows.Forms.DataGridViewCheckBoxColumn
    Friend WithEvents colAdmin As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents colDomain As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents colPassword As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents colIP As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents colStatus As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents chkUseVersioning As System.Windows.Forms.CheckBox
    Friend WithEvents linkBrowseNagios As System.Windows.Forms.LinkLabel

    ''' <summary>
    ''' DebuggerNonUserCode lets the debugger step over this constructor when only user code is
    ''' being debugged.
    ''' </summary>
    <System.Diagnostics.DebuggerNonUserCode()> _
    Public Sub New()
        InitializeComponent()
    End Sub

    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' The disposing flag limits this to an explicit Dispose call rather than finalization.
        ' AndAlso short-circuits, so Dispose is never called on a container that was never
        ' created.
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        ' Runs in every case, after the container, so the base Form still releases its own
        ' resources even when there were no components to dispose.
        MyBase.Dispose(disposing)
    End Sub
End Class
