' Declares the controls and one state object of a search form that derives from BaseForm and
' implements ISearchView. The controls are Krypton check boxes, combo boxes, text boxes, buttons,
' labels and radio buttons, plus tree views, check list views with column headers, tab pages, a
' numeric up-down and an image list. Every field is declared WithEvents, so a handler bound with a
' Handles clause follows the field: storing a new instance detaches the handlers from the old one
' and attaches them to the new one. While a field holds Nothing, it raises no events and no such
' handler runs.
Imports System.Security.Cryptography


Friend NotInheritable Partial Class RegistrySearchForm
    Inherits BaseForm
    Implements ISearchView


    Private WithEvents _firstComboBox As ComponentFactory.Krypton.Toolkit.KryptonComboBox

    Private WithEvents _firstCheckBox As ComponentFactory.Krypton.Toolkit.KryptonCheckBox

    Private WithEvents _secondCheckBox As ComponentFactory.Krypton.Toolkit.KryptonCheckBox

    Private WithEvents _thirdCheckBox As ComponentFactory.Krypton.Toolkit.KryptonCheckBox

    Private WithEvents _fourthCheckBox As ComponentFactory.Krypton.Toolkit.KryptonCheckBox

    Private WithEvents _fifthCheckBox As ComponentFactory.Krypton.Toolkit.KryptonCheckBox

    Private WithEvents _sixthCheckBox As ComponentFactory.Krypton.Toolkit.KryptonCheckBox

    ''' <summary>
    ''' NumericUpDown keeps Value between its Minimum and Maximum and returns it as a Decimal, so
    ''' reading it as a whole depth needs an explicit conversion.
    ''' </summary>
    Private WithEvents _depthUpDown As System.Windows.Forms.NumericUpDown

    Private WithEvents _firstTextBox As ComponentFactory.Krypton.Toolkit.KryptonTextBox

    Private WithEvents _seventhCheckBox As ComponentFactory.Krypton.Toolkit.KryptonCheckBox

    Private WithEvents _eighthCheckBox As ComponentFactory.Krypton.Toolkit.KryptonCheckBox

    Private WithEvents _ninthCheckBox As ComponentFactory.Krypton.Toolkit.KryptonCheckBox

    Private WithEvents _secondTextBox As ComponentFactory.Krypton.Toolkit.KryptonTextBox

    Private WithEvents _tenthCheckBox As ComponentFactory.Krypton.Toolkit.KryptonCheckBox

    Private WithEvents _eleventhCheckBox As ComponentFactory.Krypton.Toolkit.KryptonCheckBox

    ''' <summary>
    ''' Unlike the fields around it, this is not a control, but WithEvents still lets Handles
    ''' clauses bind to the events that ChangeNotifier declares.
    ''' </summary>
    Private WithEvents _firstPanelState As ChangeNotifier

    Private WithEvents _twelfthCheckBox As ComponentFactory.Krypton.Toolkit.KryptonCheckBox

    Private WithEvents _secondComboBox As ComponentFactory.Krypton.Toolkit.KryptonComboBox

    Private WithEvents _firstOptions As CheckTreeView

    Private WithEvents _firstEditor As ExtendedTreeView

    Private WithEvents _secondEditor As ExtendedTreeView

    Private WithEvents _thirteenthCheckBox As ComponentFactory.Krypton.Toolkit.KryptonCheckBox

    Private WithEvents _firstPanel As System.Windows.Forms.Panel

    Private WithEvents _pageLayout As PageLayoutPanel

    ''' <summary>
    ''' A TabPage is shown only once it is added to a TabControl's TabPages collection, and its
    ''' position there sets the tab order.
    ''' </summary>
    Private WithEvents _firstTabPage As System.Windows.Forms.TabPage

    Private WithEvents _secondTabPage As System.Windows.Forms.TabPage

    Private WithEvents _firstButton As ComponentFactory.Krypton.Toolkit.KryptonButton

    ''' <summary>
    ''' A ColumnHeader shows nothing until it is added to a ListView's Columns collection, and its
    ''' order in that collection, not the order of these fields, fixes the column order.
    ''' </summary>
    Private WithEvents _firstColumnHeader As System.Windows.Forms.ColumnHeader

    Private WithEvents _secondColumnHeader As System.Windows.Forms.ColumnHeader

    Private WithEvents _thirdColumnHeader As System.Windows.Forms.ColumnHeader

    Private WithEvents _firstListView As CheckListView

    ''' <summary>
    ''' Items and nodes pick their pictures from an ImageList by index or key, so reordering its
    ''' images changes which picture an index shows.
    ''' </summary>
    Private WithEvents _imageList As System.Windows.Forms.ImageList

    Private WithEvents _fourthColumnHeader As System.Windows.Forms.ColumnHeader

    Private WithEvents _thirdTabPage As System.Windows.Forms.TabPage

    Private WithEvents _secondButton As ComponentFactory.Krypton.Toolkit.KryptonButton

    Private WithEvents _thirdEditor As ExtendedTreeView

    Private WithEvents _firstLabel As ComponentFactory.Krypton.Toolkit.KryptonLabel

    Private WithEvents _thirdTextBox As ComponentFactory.Krypton.Toolkit.KryptonTextBox

    Private WithEvents _fourthTextBox As ComponentFactory.Krypton.Toolkit.KryptonTextBox

    Private WithEvents _fifthColumnHeader As System.Windows.Forms.ColumnHeader

    Private WithEvents _secondLabel As ComponentFactory.Krypton.Toolkit.KryptonLabel

    Private WithEvents _fourthTabPage As System.Windows.Forms.TabPage
    Private WithEvents _fourthEditor As ExtendedTreeView
    ''' <summary>
    ''' With AutoCheck on, checking one radio button unchecks the others in the same parent
    ''' container, so these two are exclusive only if they share a parent.
    ''' </summary>
    Private WithEvents _firstRadioButton As ComponentFactory.Krypton.Toolkit.KryptonRadioButton
    Private WithEvents _secondRadioButton As ComponentFactory.Krypton.Toolkit.KryptonRadioButton
    Private WithEvents _secondListView As CheckListView
    Private WithEvents _sixthColumnHeader As System.Windows.Forms.ColumnHeader
    Private WithEvents _seventhColumnHeader As System.Windows.Forms.ColumnHeader
    Private WithEvents _eighthColumnHeader As System.Windows.Forms.ColumnHeader
    Private WithEvents _ninthColumnHeader As System.Windows.Forms.ColumnHeader
    Private WithEvents _tenthColumnHeader As System.Windows.Forms.ColumnHeader
    Private WithEvents _thirdListView As CheckListView
    Private WithEvents _eleventhColumnHeader As System.Windows.Forms.ColumnHeader
    Private WithEvents _twelfthColumnHeader As System.Windows.Forms.ColumnHeader
    Private WithEvents _thirteenthColumnHeader As System.Windows.Forms.ColumnHeader
    Private WithEvents _fourteenthColumnHeader As System.Windows.Forms.ColumnHeader
    Private WithEvents _fifteenthColumnHeader As System.Windows.Forms.ColumnHeader
    Private WithEvents _thirdButton As ComponentFactory.Krypton.Toolkit.KryptonButton
    Private WithEvents _fifthTabPage As System.Windows.Forms.TabPage
    Private WithEvents _fourteenthCheckBox As ComponentFactory.Krypton.Toolkit.KryptonCheckBox
    Private WithEvents _fourthListView As CheckListView
    Private WithEvents _sixteenthColumnHeader As System.Windows.Forms.ColumnHeader
End Class
