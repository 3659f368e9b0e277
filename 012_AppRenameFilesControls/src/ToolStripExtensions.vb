Imports System.Runtime.CompilerServices

''' <summary>
''' Set-up of tool strip items that their strip does not give them.
''' </summary>
Friend Module ToolStripExtensions
    ''' <summary>
    ''' The box completes what is typed from its items.
    ''' </summary>
    <Extension()>
    Public Sub CBInitialize(ByVal combo As ToolStripComboBox)
        combo.AutoCompleteSource = AutoCompleteSource.ListItems
        combo.AutoCompleteMode = AutoCompleteMode.SuggestAppend
    End Sub

    ''' <summary>
    ''' The button's drop-down is drawn in the suite's colours, as its strip is.
    ''' </summary>
    <Extension()>
    Public Sub RBInitialize(ByVal button As ToolStripSplitButton)
        button.DropDown.Renderer = App.Controls.ThemeRenderer.Instance
    End Sub
End Module
