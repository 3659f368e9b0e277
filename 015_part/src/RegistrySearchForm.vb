' Declares the search form as a partial, non-inheritable class that derives from BaseForm and
' implements ISearchView. Its fields hold Krypton toolkit buttons, check boxes, labels, panels and
' header groups, plus standard WinForms tab pages, column headers and a NumericUpDown, and custom
' CheckListView and ExtendedTreeView controls. It also keeps a registry path constant, a progress
' dialog, a BackupWriter, three threads, a backup flag and a change counter. Dispose3 releases the
' component container only on explicit disposal, then always passes control to the base class.
<Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Friend NotInheritable Class RegistrySearchForm
    Inherits BaseForm
    Implements ISearchView

    'Windows 窗体设计器所必需的
    Private _components As System.ComponentModel.IContainer

    ''' <summary>
    ''' These control fields stay as class-level references, so any method of the form can read or
    ''' change the controls after the layout code has created them.
    ''' </summary>
    Private _fourthButton As ComponentFactory.Krypton.Toolkit.KryptonButton
    Private _fifthButton As ComponentFactory.Krypton.Toolkit.KryptonButton
    Private _sixthButton As ComponentFactory.Krypton.Toolkit.KryptonButton
    Private _seventhButton As ComponentFactory.Krypton.Toolkit.KryptonButton
    Private _passUpDown As System.Windows.Forms.NumericUpDown
    Private _fifteenthCheckBox As ComponentFactory.Krypton.Toolkit.KryptonCheckBox
    Private _sixteenthCheckBox As ComponentFactory.Krypton.Toolkit.KryptonCheckBox
    Private _sixthTabPage As System.Windows.Forms.TabPage
    Private _seventhTabPage As System.Windows.Forms.TabPage
    Private _seventeenthColumnHeader As System.Windows.Forms.ColumnHeader
    Private _eighthButton As ComponentFactory.Krypton.Toolkit.KryptonButton
    Private _ninthButton As ComponentFactory.Krypton.Toolkit.KryptonButton
    Private _fifthTextBox As ComponentFactory.Krypton.Toolkit.KryptonTextBox
    Private _fifthListView As CheckListView
    Private _eighteenthColumnHeader As System.Windows.Forms.ColumnHeader
    Private _fifthEditor As ExtendedTreeView
    Private _thirdRadioButton As ComponentFactory.Krypton.Toolkit.KryptonRadioButton
    Private _fourthRadioButton As ComponentFactory.Krypton.Toolkit.KryptonRadioButton
    Private _tenthButton As ComponentFactory.Krypton.Toolkit.KryptonButton
    Private _thirdLabel As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Private _fourthLabel As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Private _fifthLabel As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Private _sixthLabel As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Private _seventhLabel As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Private _nineteenthColumnHeader As System.Windows.Forms.ColumnHeader
    Private _twentiethColumnHeader As System.Windows.Forms.ColumnHeader
    Private _eleventhButton As ComponentFactory.Krypton.Toolkit.KryptonButton
    Private _twelfthButton As ComponentFactory.Krypton.Toolkit.KryptonButton
    Private _seventeenthCheckBox As ComponentFactory.Krypton.Toolkit.KryptonCheckBox
    Private _eighteenthCheckBox As ComponentFactory.Krypton.Toolkit.KryptonCheckBox
    Private _eighthLabel As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Private _ninthLabel As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Private _firstHeaderGroup As ComponentFactory.Krypton.Toolkit.KryptonHeaderGroup
    Private _secondHeaderGroup As ComponentFactory.Krypton.Toolkit.KryptonHeaderGroup
    Private _firstSettings As ContextMenuHost
    Private _firstStore As ContextHelper
    Private _firstKryptonPanel As ComponentFactory.Krypton.Toolkit.KryptonPanel
    Private _firstStatusLabel As System.Windows.Forms.Label
    Private _secondKryptonPanel As ComponentFactory.Krypton.Toolkit.KryptonPanel
    Private _secondStatusLabel As System.Windows.Forms.Label

    ''' <summary>
    ''' A Const is fixed when the code is built and cannot be reassigned at run time; the string
    ''' begins with the HKEY_CURRENT_USER hive name.
    ''' </summary>
    Private Const RegistryKeyPath As String = "HKEY_CURRENT_USER\Software\ExampleSoft\WellaLor\RegistrySearchReplace"

    Private _progressDialog As ProgressDialog
    Private _changeLog As BackupWriter
    ''' <summary>
    ''' Each Thread field is Nothing until it is assigned, so code that joins or checks one should
    ''' test it for Nothing first.
    ''' </summary>
    Private _firstThread As System.Threading.Thread
    Private _backupEnabled As Boolean

    Private _replaceThread As System.Threading.Thread
    Private _scanThread As System.Threading.Thread
    ''' <summary>
    ''' An unsigned counter ranges from 0 to 4294967295; with VB's default integer overflow checks,
    ''' incrementing past the maximum throws OverflowException.
    ''' </summary>
    Private _changeCount As UInteger

    '窗体重写 Dispose 以清理组件列表。
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose3(ByVal disposing As Boolean)
        ' Managed components are released only when disposing is True. The Nothing check skips the
        ' call when no container was ever created.
        If disposing AndAlso _components IsNot Nothing Then
            _components.Dispose()
        End If
        ' The base call runs whether disposing is True or False, so base-class cleanup happens on
        ' both paths.
        MyBase.Dispose3(disposing)
    End Sub
End Class
