' Keeps a list of bindings between WinForms or Krypton controls, plain objects or IValueSetter
' instances and named keys in a settings store that a subclass supplies through OpenSection and
' the two Read overloads. The Bind methods only record entries and, if asked, hook change events.
' LoadControls pulls stored values into the targets, SaveControls pushes the targets back, and
' ResetToDefaults writes the defaults and then reloads. The _loading flag is shared between
' LoadControls and the change handlers, so values set during a load are not written straight back.
' A change handler writes only the one changed key and then raises ValueChanged with its entry.
Namespace Shell
Public MustInherit Class ControlBinder
    Public Event ValueChanged As ValueChangedHandler
    ''' <summary>
    ''' Entries are processed in the order they were added, and the change handlers use the first
    ''' entry whose target matches.
    ''' </summary>
    Private _bindings As List(Of BindingEntry)
    '/// <summary>
    '/// Flag to avoid firing notifications while
    '/// the controls are being loaded.
    '/// </summary>
    Dim _loading As Boolean

    Public MustOverride Function OpenSection(ByVal name As String) As ControlBinder

    ''' <summary>
    ''' LoadControls always calls this with T as Object and converts the result itself with CBool,
    ''' CStr, CDec or CInt.
    ''' </summary>
    Public MustOverride Overloads Function Read(Of T)(ByVal name As String, ByVal defaultValue As T) As T

    ''' <summary>
    ''' This overload is the write path: SaveControls, ResetToDefaults and each change handler pass
    ''' it the value to keep under name, and both subclasses store it.
    ''' </summary>
    Public MustOverride Overloads Sub Read(ByVal name As String, ByVal value As Object)

    Public Sub New()
        Me._bindings = New List(Of BindingEntry)
    End Sub

    ''' <summary>
    ''' With saveOnChange, the box's CheckedChanged event writes the new state at once instead of
    ''' waiting for SaveControls.
    ''' </summary>
    Public Sub BindCheckBox(ByVal checkBox As CheckBox, ByVal key As String, ByVal defaultValue As Boolean, ByVal saveOnChange As Boolean)
        Me._bindings.Add(New BindingEntry With {._kind = BindingKind.Control, ._controlType = ControlKind.Check, ._target = checkBox, ._key = key, ._defaultValue = defaultValue})
        If saveOnChange Then
            AddHandler checkBox.CheckedChanged, AddressOf Me.OnCheckBoxChanged
        End If
    End Sub

    ''' <summary>
    ''' Only the Krypton check box has this shorter form, and it never hooks the change event.
    ''' </summary>
    Public Sub BindCheckBox(ByVal checkBox As ComponentFactory.Krypton.Toolkit.KryptonCheckBox, ByVal key As String, ByVal defaultValue As Boolean)
        Me.BindCheckBox(checkBox, key, defaultValue, False)
    End Sub
    Public Sub BindCheckBox(ByVal checkBox As ComponentFactory.Krypton.Toolkit.KryptonCheckBox, ByVal key As String, ByVal defaultValue As Boolean, ByVal saveOnChange As Boolean)
        Me._bindings.Add(New BindingEntry With {._kind = BindingKind.Control, ._controlType = ControlKind.Check, ._target = checkBox, ._key = key, ._defaultValue = defaultValue})
        If saveOnChange Then
            AddHandler checkBox.CheckedChanged, AddressOf Me.OnKryptonCheckBoxChanged
        End If
    End Sub

    ''' <summary>
    ''' The default is an Int32, but the value is converted with CDec on load and saved as the
    ''' Decimal from NumericUpDown.Value.
    ''' </summary>
    Public Sub BindNumeric(ByVal numericUpDown As NumericUpDown, ByVal key As String, ByVal defaultValue As Int32, ByVal saveOnChange As Boolean)
        Me._bindings.Add(New BindingEntry With {._kind = BindingKind.Control, ._controlType = ControlKind.Numeric, ._target = numericUpDown, ._key = key, ._defaultValue = defaultValue})
        If saveOnChange Then
            AddHandler numericUpDown.ValueChanged, AddressOf Me.OnNumericChanged
        End If
    End Sub

    Public Sub BindComboBox(ByVal comboBox As ComboBox, ByVal key As String, ByVal defaultValue As Int32, ByVal saveOnChange As Boolean)
        ' Combo boxes share ControlKind.Numeric with NumericUpDown. LoadControls and SaveControls
        ' tell them apart by the target's runtime type and store SelectedIndex, not the item text.
        Me._bindings.Add(New BindingEntry With {._kind = BindingKind.Control, ._controlType = ControlKind.Numeric, ._target = comboBox, ._key = key, ._defaultValue = defaultValue})
        If saveOnChange Then
            AddHandler comboBox.SelectedIndexChanged, AddressOf Me.OnComboBoxChanged
        End If
    End Sub

    ''' <summary>
    ''' Text and list bindings have no change hook, so their edits reach the store only through
    ''' SaveControls.
    ''' </summary>
    Public Sub BindText(ByVal textBox As TextBox, ByVal key As String, ByVal defaultValue As String)
        Me._bindings.Add(New BindingEntry With {._kind = BindingKind.Control, ._controlType = ControlKind.Text, ._target = textBox, ._key = key, ._defaultValue = defaultValue})
    End Sub

    ''' <summary>
    ''' On load the stored value is enumerated and each element is cast to String.
    ''' </summary>
    Public Sub BindList(ByVal listView As ListView, ByVal key As String, ByVal defaultValue As String())
        Me._bindings.Add(New BindingEntry With {._kind = BindingKind.Control, ._controlType = ControlKind.List, ._target = listView, ._key = key, ._defaultValue = defaultValue})
    End Sub

    Public Sub BindObject(ByVal target As Object, ByVal key As String, ByVal defaultValue As Object)
        ' Boxed value types are refused with ArgumentException; a Nothing target is not a
        ' ValueType and is accepted.
        If TypeOf target Is ValueType Then
            Throw New ArgumentException("Object must be a reference type")
        End If
        Me._bindings.Add(New BindingEntry With {._kind = BindingKind.Value, ._controlType = ControlKind.Generic, ._key = key, ._defaultValue = defaultValue, ._target = target})
    End Sub

    Public Function BindSetting(ByVal setter As IValueSetter, ByVal key As String, ByVal defaultValue As Object) As BindingEntry
        Return Me.BindSetting(setter, key, defaultValue, False)
    End Function
    ''' <summary>
    ''' skipWrite keeps the entry loadable but leaves it out of SaveControls and ResetToDefaults.
    ''' </summary>
    Public Function BindSetting(ByVal setter As IValueSetter, ByVal key As String, ByVal defaultValue As Object, ByVal skipWrite As Boolean) As BindingEntry
        Dim entry = New BindingEntry With {._kind = BindingKind.Section, ._controlType = ControlKind.Generic, ._target = setter, ._key = key, ._defaultValue = defaultValue, ._skipWrite = skipWrite}
        Me._bindings.Add(entry)
        Return entry
    End Function

    Public Sub LoadControls()
        ' Setting Checked, Value or SelectedIndex below fires the hooked change events. While this
        ' flag is set, those handlers return at once instead of writing each value back and
        ' raising ValueChanged during the load.
        _loading = True
        For Each entry As BindingEntry In _bindings
            ' Each entry has its own Try. A failed read or conversion leaves that target unchanged
            ' and loading goes on to the next entry, which also ensures _loading is cleared at the
            ' end. For example, a stored 12 for a NumericUpDown whose Maximum is 10 makes Value
            ' throw ArgumentOutOfRangeException.
            Try
                Select Case entry._kind
                    Case BindingKind.Control
                        Select Case entry._controlType
                            Case ControlKind.Check
                                If TypeOf entry._target Is CheckBox Then
                                    DirectCast(entry._target, CheckBox).Checked = CBool(Me.Read(Of Object)(entry._key, entry._defaultValue))
                                ElseIf TypeOf entry._target Is ComponentFactory.Krypton.Toolkit.KryptonCheckBox Then
                                    DirectCast(entry._target, ComponentFactory.Krypton.Toolkit.KryptonCheckBox).Checked = CBool(Me.Read(Of Object)(entry._key, entry._defaultValue))
                                End If

                            Case ControlKind.Text
                                DirectCast(entry._target, TextBox).Text = CStr(Me.Read(Of Object)(entry._key, entry._defaultValue))
                            Case ControlKind.Numeric
                                If TypeOf entry._target Is NumericUpDown Then
                                    DirectCast(entry._target, NumericUpDown).Value = CDec(Me.Read(Of Object)(entry._key, entry._defaultValue))
                                ElseIf TypeOf entry._target Is ComboBox Then
                                    DirectCast(entry._target, ComboBox).SelectedIndex = CInt(Me.Read(Of Object)(entry._key, entry._defaultValue))
                                End If
                            Case ControlKind.List
                                Dim listView = DirectCast(entry._target, ListView)
                                ' Items are cleared first, so repeated loads replace the list
                                ' rather than append to it.
                                listView.Items.Clear()
                                For Each str As String In DirectCast(Me.Read(Of Object)(entry._key, entry._defaultValue), IEnumerable)
                                    listView.Items.Add(str)
                                Next
                        End Select
                    Case BindingKind.Value
                        ' The value read replaces the reference held in the entry, and the object
                        ' first passed to BindObject is not modified. SaveControls writes back
                        ' whatever _target now holds.
                        entry._target = Me.Read(Of Object)(entry._key, entry._defaultValue)
                    Case BindingKind.Section
                        ' Section entries hand the loaded value to the setter's Accept, and
                        ' SaveControls reads it back from the setter's Value.
                        DirectCast(entry._target, IValueSetter).Accept(Me.Read(Of Object)(entry._key, entry._defaultValue))
                End Select
            Catch ex As Exception
            End Try
        Next
        _loading = False
    End Sub

    Public Sub SaveControls()
        ' There is no Try here, so an exception from a write stops the loop and later entries are
        ' not saved.
        For Each entry As BindingEntry In Me._bindings
            If Not entry._skipWrite Then
                Select Case entry._kind
                    Case BindingKind.Control
                        ' A Check target that is neither CheckBox nor KryptonCheckBox, or a
                        ' Numeric target that is neither NumericUpDown nor ComboBox, is passed
                        ' over.
                        Select Case entry._controlType
                            Case ControlKind.Check
                                If TypeOf entry._target Is CheckBox Then
                                    Me.Read(entry._key, CObj(DirectCast(entry._target, CheckBox).Checked))
                                ElseIf TypeOf entry._target Is ComponentFactory.Krypton.Toolkit.KryptonCheckBox Then
                                    Me.Read(entry._key, CObj(DirectCast(entry._target, ComponentFactory.Krypton.Toolkit.KryptonCheckBox).Checked))
                                End If

                            Case ControlKind.Text
                                Me.Read(entry._key, CObj(DirectCast(entry._target, TextBox).Text))
                            Case ControlKind.Numeric
                                If TypeOf entry._target Is NumericUpDown Then
                                    Me.Read(entry._key, CObj(DirectCast(entry._target, NumericUpDown).Value))
                                ElseIf TypeOf entry._target Is ComboBox Then
                                    Me.Read(entry._key, CObj(DirectCast(entry._target, ComboBox).SelectedIndex))
                                End If
                            Case ControlKind.List
                                Dim listView = DirectCast(entry._target, ListView)
                                Me.Read(entry._key, CObj(ListViewHelper.GetItemTexts(listView)))
                        End Select
                    Case BindingKind.Value
                        Me.Read(entry._key, entry._target)
                    Case BindingKind.Section
                        Me.Read(entry._key, DirectCast(entry._target, IValueSetter).Value)
                End Select
            End If
        Next
    End Sub

    Public Sub ResetToDefaults()
        For Each entry As BindingEntry In Me._bindings
            ' Defaults are written first and LoadControls then re-reads them, so each control
            ' shows its default through the normal load path. Entries marked skipWrite just reload
            ' their current stored value.
            If Not entry._skipWrite Then
                Me.Read(entry._key, entry._defaultValue)
            End If
        Next
        Me.LoadControls()
    End Sub

    Private Sub OnCheckBoxChanged(ByVal sender As Object, ByVal e As EventArgs)
        If _loading Then Return

        Dim checkBox = DirectCast(sender, CheckBox)
        ' This is a linear search by reference: if the same control was bound twice, only the
        ' first entry is written and reported.
        For Each entry As BindingEntry In _bindings
            If entry._target Is checkBox Then
                Me.Read(entry._key, CObj(checkBox.Checked))
                ' The event is raised only after the key has been written.
                RaiseEvent ValueChanged(entry)
                Exit For
            End If
        Next
    End Sub

    Private Sub OnKryptonCheckBoxChanged(ByVal sender As Object, ByVal e As EventArgs)
        If _loading Then Return

        Dim checkBox = DirectCast(sender, ComponentFactory.Krypton.Toolkit.KryptonCheckBox)
        For Each entry As BindingEntry In _bindings
            If entry._target Is checkBox Then
                Me.Read(entry._key, CObj(checkBox.Checked))
                RaiseEvent ValueChanged(entry)
                Exit For
            End If
        Next
    End Sub

    Private Sub OnNumericChanged(ByVal sender As Object, ByVal e As EventArgs)
        If _loading Then Return

        Dim numericUpDown = DirectCast(sender, NumericUpDown)
        ' Same lookup as the check box handler, and the value saved is the Decimal from
        ' NumericUpDown.Value.
        For Each entry As BindingEntry In _bindings
            If entry._target Is numericUpDown Then
                Me.Read(entry._key, CObj(numericUpDown.Value))
                RaiseEvent ValueChanged(entry)
                Exit For
            End If
        Next
    End Sub

    Private Sub OnComboBoxChanged(ByVal sender As Object, ByVal e As EventArgs)
        If _loading Then Return
        Dim comboBox = DirectCast(sender, ComboBox)
        For Each entry As BindingEntry In _bindings
            If entry._target Is comboBox Then
                ' The saved value is the selected index, which is -1 when nothing is selected.
                Me.Read(entry._key, CObj(comboBox.SelectedIndex))
                RaiseEvent ValueChanged(entry)
                Exit For
            End If
        Next
    End Sub

    ''' <summary>
    ''' Mutable record for one binding, and LoadControls overwrites _target for Value entries.
    ''' </summary>
    Public NotInheritable Class BindingEntry
        Public _target As Object
        Public _key As String
        Public _defaultValue As Object
        Public _kind As BindingKind
        Public _controlType As ControlKind
        Public _skipWrite As Boolean
    End Class

    Public Enum ControlKind
        Generic
        Text
        Check
        Numeric
        List
    End Enum

    ''' <summary>
    ''' Receives the entry whose control changed, not the new value; read the key or the control to
    ''' get that value.
    ''' </summary>
    Public Delegate Sub ValueChangedHandler(ByVal entry As BindingEntry)

    Public Enum BindingKind
        Value
        Control
        Section
    End Enum
End Class

End Namespace
