Imports system.io
Imports Microsoft.Win32
Imports ComponentFactory.Krypton.Toolkit


#Region "找與查"
#Region ""
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Friend NotInheritable Partial Class RegistrySearchForm
    Inherits BaseForm
    Implements IMenuVisitor

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' Managed components are released only on an explicit Dispose, never from the finalizer
        ' path. _components stays Nothing when the form holds no container-tracked components,
        ' which is why it is checked first.
        If disposing AndAlso _components IsNot Nothing Then
            _components.Dispose()
        End If
        ' The base teardown always runs, whatever disposing is, and only after this form's own
        ' components have been released.
        MyBase.Dispose(disposing)
    End Sub

    'Required by the Windows Form Designer
    Private _components As System.ComponentModel.IContainer

    Private _pluginRemoveButton As ComponentFactory.Krypton.Toolkit.KryptonButton
    Private _pluginConfigButton As ComponentFactory.Krypton.Toolkit.KryptonButton
    Private _pluginUpdateButton As ComponentFactory.Krypton.Toolkit.KryptonButton
    Private _pluginTimeoutNumeric As System.Windows.Forms.NumericUpDown
    Private _pluginAutoLoadCheck As ComponentFactory.Krypton.Toolkit.KryptonCheckBox
    Private _pluginSafeModeCheck As ComponentFactory.Krypton.Toolkit.KryptonCheckBox


#Region " [變量] "


    ''' <summary>
    ''' Declared without New, so this stays Nothing until a list is assigned. Code that reads it
    ''' must not assume it exists.
    ''' </summary>
    Private RootNodes As List(Of TreeNode)
    Private ErrorIndicator As Global.c.c.ErrorNotifier

    ''' <summary>
    ''' Each thread field holds Nothing until a thread is assigned. Dispose above neither reads nor
    ''' stops these threads, so their lifetime is separate from the component container's.
    ''' </summary>
    Private SearchThread As System.Threading.Thread
    Private BackupFolder As String
    Private CheckThread As System.Threading.Thread
    Private _monitorThread As System.Threading.Thread


#End Region

End Class
#End Region
#End Region
