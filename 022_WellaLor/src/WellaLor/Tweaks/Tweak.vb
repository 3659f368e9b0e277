Namespace WellaLor.Tweaks

    ''' <summary>
    ''' Represents a registry Tweak entry.
    ''' </summary>
    ''' <remarks></remarks>
    Friend MustInherit Class Tweak(Of T)
        Inherits App.ExplorerPolicies.TweakBase

        ''' <summary>
        ''' The value used when the tweak is enabled.
        ''' </summary>
        ''' <remarks></remarks>
        Public EnabledValue As T

        ''' <summary>
        ''' The value used when the tweak is disabled.
        ''' </summary>
        ''' <remarks></remarks>
        Public DisabledValue As T

        ''' <summary>
        ''' Tells if the value is currently being pushed to the controls.
        ''' </summary>
        ''' <remarks></remarks>
        Public IsApplying As Boolean

        ''' <summary>
        ''' What the root tree's tweak classes tell about their setting: where it lives, what a
        ''' change needs and how it is shown. SettingName is the tweak's Name and Description its
        ''' Comment.
        ''' </summary>
        Public Scope As RegistryScope, Target As RegistryTarget, Action As ActionKind
        Public LocalizationKey, GroupName, DefaultText As String
        Public VisibleOnVistaOrHigher, VisibleOnServer, IsHidden, RequiresRestart, RequiresLogoff As Boolean
        Public CanRevert As Boolean = True

        Public Property SettingName As String
            Get
                Return Name
            End Get
            Set(ByVal value As String)
                Name = value
            End Set
        End Property

        Public Property Description As String
            Get
                Return Comment
            End Get
            Set(ByVal value As String)
                Comment = value
            End Set
        End Property

        ''' <summary>
        ''' Run last in a constructor, once the descriptions are set (Init and Initialize are the
        ''' two files' names for it).
        ''' </summary>
        Protected Sub Init()
            RefreshFlags()
        End Sub

        Protected Sub Initialize()
            RefreshFlags()
        End Sub

        ''' <summary>
        ''' Gets or sets the value of the Tweak.
        ''' </summary>
        ''' <value>The value.</value>
        ''' <remarks></remarks>
        Public MustOverride Property Value As T

        ''' <summary>
        ''' Switches this instance to the enabled value.
        ''' </summary>
        ''' <remarks></remarks>
        Public Overrides Sub Apply(Optional ByVal applyValues As Boolean = True)
            ' Does nothing when IsEnabledForMode or HasEnableValue is off. With applyValues False,
            ' only Value changes and the controls keep showing the old value.
            If Me.IsEnabledForMode = False Then Return
            If Me.HasEnableValue = False Then Return
            Me.Value = Me.EnabledValue
            If applyValues = False Then Return
            Me.ApplyValuesToUI()
        End Sub

        ''' <summary>
        ''' Switches this instance to the disabled value.
        ''' </summary>
        ''' <remarks></remarks>
        Public Overrides Sub ApplyDisabledValue()
            ' This path checks HasDisableValue, the same flag Describe uses for the
            ' disabled line, and it always pushes the value to the controls.
            If Me.IsEnabledForMode = False Then Return
            If Me.HasDisableValue = False Then Return
            Me.Value = Me.DisabledValue
            Me.ApplyValuesToUI()
        End Sub

        ''' <summary>
        ''' Applies the value of the tweak to the controls.
        ''' </summary>
        ''' <remarks></remarks>
        Public Sub ApplyValuesToUI()

            If Me.IsEnabledForMode = False Then Exit Sub
            If Me.ControlKind = PolicyState.Value0 Then Exit Sub

            ' IsApplying stays True only while the controls are being written, so code reacting to
            ' those controls can tell these writes from user edits.
            Me.IsApplying = True
            Try

            ' Boxing lets CBool, CInt, CDec and CStr convert the value whatever T is.
            Dim currentValue As Object = Me.Value

            Select Case Me.ControlKind
                Case PolicyState.Value1
                    Dim ctrl As ComponentFactory.Krypton.Toolkit.KryptonCheckBox = CType(Me.Controls(0), ComponentFactory.Krypton.Toolkit.KryptonCheckBox)
                    ctrl.Checked = CBool(currentValue)

                Case PolicyState.Value2
                    Dim ctrl As ComponentFactory.Krypton.Toolkit.KryptonComboBox = CType(Me.Controls(0), ComponentFactory.Krypton.Toolkit.KryptonComboBox)
                    ' A SelectedIndex of -1 clears the selection.
                    ctrl.SelectedIndex = CInt(currentValue)

                Case PolicyState.Value3
                    Dim ctrl As NumericUpDown = CType(Me.Controls(0), NumericUpDown)
                    ' NumericUpDown.Value throws when the number lies outside Minimum and Maximum;
                    ' the empty Catch then leaves the control showing its previous number.
                    Try
                        ctrl.Value = CDec(currentValue)
                    Catch : End Try

                Case PolicyState.Value4
                    Dim ctrl As ComponentFactory.Krypton.Toolkit.KryptonTextBox = CType(Me.Controls(0), ComponentFactory.Krypton.Toolkit.KryptonTextBox)
                    ctrl.Text = CStr(currentValue)

            End Select

            Finally
                Me.IsApplying = False
            End Try

        End Sub

        ''' <summary>
        ''' Gets the value from the controls.
        ''' </summary>
        ''' <remarks></remarks>
        Public Overrides Sub ReadControl()

            If Me.IsEnabledForMode = False Then Exit Sub
            If Me.ControlKind = PolicyState.Value0 Then Exit Sub
            ' No control means there is nothing to read, so Value is left unchanged.
            If Me.Controls Is Nothing Then Exit Sub
            If Me.Controls.Count = 0 Then Exit Sub

            Dim _value As Object
            _value = Nothing

            Select Case Me.ControlKind
                Case PolicyState.Value1
                    Dim ctrl As ComponentFactory.Krypton.Toolkit.KryptonCheckBox = CType(Me.Controls(0), ComponentFactory.Krypton.Toolkit.KryptonCheckBox)
                    _value = ctrl.Checked

                Case PolicyState.Value2
                    Dim ctrl As ComponentFactory.Krypton.Toolkit.KryptonComboBox = CType(Me.Controls(0), ComponentFactory.Krypton.Toolkit.KryptonComboBox)
                    _value = ctrl.SelectedIndex

                Case PolicyState.Value3
                    Dim ctrl As NumericUpDown = CType(Me.Controls(0), NumericUpDown)
                    _value = ctrl.Value

                Case PolicyState.Value4
                    Dim ctrl As ComponentFactory.Krypton.Toolkit.KryptonTextBox = CType(Me.Controls(0), ComponentFactory.Krypton.Toolkit.KryptonTextBox)
                    _value = ctrl.Text

            End Select

            ' The boxed type depends on the control: Boolean for CheckBox, Integer for ComboBox,
            ' Decimal for NumericUpDown and String for TextBox, so T must accept that conversion.
            ' A ControlKind matching no case leaves _value as Nothing.
            Me.Value = CType(_value, T)

        End Sub

        ''' <summary>
        ''' Gets the value of the tweak as an object.
        ''' </summary>
        ''' <remarks></remarks>
        Public Function GetValueObject() As Object
            Return Me.Value
        End Function

        ''' <summary>
        ''' Sets the value of the tweak and applies it to the controls.
        ''' </summary>
        ''' <remarks></remarks>
        Public Overrides Sub ApplyValue(ByVal newValue As Object)
            ' The controls are always refreshed after the new value is stored.
            Me.Value = CType(newValue, T)
            Me.ApplyValuesToUI()
        End Sub

#Region " Preview "

        Public Overrides Function Describe() As String

            Dim builder As New Text.StringBuilder

            ' Name and Comment are each skipped when Nothing or empty; each one that is written is
            ' followed by a line of 20 underscores.
            If Me.Name Is Nothing = False Then
                If Me.Name.Length > 0 Then
                    builder.AppendLine(Me.Name)
                    builder.AppendLine(New String("_"c, 20))
                End If
            End If

            If Me.Comment Is Nothing = False Then
                If Me.Comment.Length > 0 Then
                    builder.AppendLine(String.Concat("Comment : ", Me.Comment))
                    builder.AppendLine(New String("_"c, 20))
                End If
            End If

            If Me.HasEnableValue = True Then
                ' Labels(0) and (1) label the enabled and disabled lines, while (2) and (3)
                ' stand for Boolean True and False.
                builder.AppendLine(Preview_GetFormattedStuff(Labels(0), Me.EnabledValue))
            End If

            If Me.HasDisableValue = True Then
                builder.AppendLine(Preview_GetFormattedStuff(Labels(1), Me.DisabledValue))
            End If

            Return builder.ToString

        End Function

        ''' <summary>
        ''' Gets the value type.
        ''' </summary>
        ''' <value>The type of the value.</value>
        ''' <remarks></remarks>
        Public Overrides ReadOnly Property ValueType() As Type
            Get
                Return GetType(T)
            End Get
        End Property

        Private Function Preview_GetFormattedStuff(ByVal name As String, ByVal value As T) As String

            If Me.ValueType Is GetType(Int32) Then
                If Me.ControlKind = PolicyState.Value2 Then
                    Dim ctrl As ComponentFactory.Krypton.Toolkit.KryptonComboBox
                    ctrl = CType(Me.Controls(0), ComponentFactory.Krypton.Toolkit.KryptonComboBox)

                    ' T has no constraint, so the value is boxed with CObj before CInt or CBool
                    ' can convert it; ValueType has already confirmed the actual type.
                    Dim index As Integer = CInt(CObj(value))
                    ' A negative index, such as the -1 of an empty selection, has no item text, so
                    ' the number itself is shown, e.g. "label : -1".
                    If index >= 0 Then
                        ' Passing a String selects the shared overload below, which only joins the
                        ' parts.
                        Return Preview_GetFormattedStuff(name, ctrl.Items(index).ToString)
                    Else
                        Return Preview_GetFormattedStuff(name, index.ToString)
                    End If
                Else
                    Return Preview_GetFormattedStuff(name, value.ToString)
                End If
            ElseIf Me.ValueType Is GetType(Boolean) Then
                If CBool(CObj(value)) = True Then
                    Return Preview_GetFormattedStuff(name, Labels(2))
                Else
                    Return Preview_GetFormattedStuff(name, Labels(3))
                End If
            Else
                Return Preview_GetFormattedStuff(name, value.ToString)
            End If

        End Function

        Private Shared Function Preview_GetFormattedStuff(ByVal name As String, ByVal value As String) As String
            ' For example, a name of "Value" and a value of "5" give "Value : 5".
            Return name & " : " & value
        End Function

#End Region

    End Class

    Friend Enum RegistryScope
        User
        Machine
        Logon
        LocalMachine
    End Enum

    Friend Enum RegistryTarget
        Standard
        Extended
        Registry
    End Enum

    ''' <summary>
    ''' What a change of the setting needs before it shows.
    ''' </summary>
    Friend Enum ActionKind
        Immediate
        LogOff
        Restart
        IconCache
        Registration
        OemInfo
    End Enum
End Namespace
