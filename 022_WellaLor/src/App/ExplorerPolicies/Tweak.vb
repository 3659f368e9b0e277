' Models registry-backed system settings for a settings screen. TweakBase holds the display text,
' the OS-generation flags and the bound controls. ValueTweak(Of T0) adds typed enable and disable
' values, sends Apply, ApplyDisabledValue, ReadControl and ApplyValue through the Value property,
' and builds a text description from Title, Comment and those values. Each sealed subclass
' overrides Value so that reading it queries the registry through RegistryRedirector and assigning
' it writes there. RefreshFlags must run before the apply and read methods, because they return at
' once while IsEnabledForMode is False.
Imports ComponentFactory.Krypton.Toolkit

Namespace App.ExplorerPolicies
    ''' <summary>
    ''' One registry setting as shown on screen. Apply writes the enable value, ApplyDisabledValue writes the
    ''' disable value, and ReadControl takes the value from the first bound control.
    ''' </summary>
    Friend MustInherit Class TweakBase


        ''' <summary>
        ''' Captions used by position. Describe puts index 0 before the enable-value line and index
        ''' 1 before the disable-value line, and FormatValue shows a Boolean True as index 2 and
        ''' False as index 3. Reordering the array changes every description.
        ''' </summary>
        Public Shared ReadOnly Labels As String() = {
            "Mặc định",
            "Khuyên",
            "Enabled ( chọn )",
            "Disabled ( 0 chọn )"
        }

        Public Name As String
        Public Title As String
        Public Comment As String
        ''' <summary>
        ''' Bit set of the OS generations this tweak supports. RefreshFlags tests one bit of it
        ''' against the running generation.
        ''' </summary>
        Public Flags As PolicyFlags
        Public Kind As PolicyOption
        ''' <summary>
        ''' Set only by RefreshFlags. While it is False, Apply, ApplyDisabledValue and ReadControl do nothing.
        ''' </summary>
        Public IsEnabledForMode As Boolean
        Public HasKind As Boolean
        ''' <summary>
        ''' These two flags gate the writes in Apply and ApplyDisabledValue. They also decide
        ''' whether Describe prints the OnValue and OffValue lines.
        ''' </summary>
        Public HasEnableValue As Boolean
        Public HasDisableValue As Boolean

        Public IsActive As Boolean = True
        Public Parent As PolicyMode
        ''' <summary>
        ''' Only the first item is ever used, by ReadControl and FormatValue. Its run-time type must
        ''' match ControlKind, or the DirectCast there throws InvalidCastException.
        ''' </summary>
        Public Controls As New List(Of Control)
        ''' <summary>
        ''' Chooses the type ReadControl casts Controls(0) to: Value1 check box, Value2 combo box,
        ''' Value3 numeric box, Value4 text box. With Value0, ReadControl reads nothing.
        ''' </summary>
        Public ControlKind As PolicyState

        Public MustOverride Sub Apply(Optional ByVal withDescription As Boolean = True)
        Public MustOverride Sub ReadControl()
        Public MustOverride Sub ApplyValue(ByVal value As Object)
        Public MustOverride Sub ApplyDisabledValue()
        Public MustOverride Function Describe() As String
        Public MustOverride ReadOnly Property ValueType As Type

        ''' <summary>
        ''' Sets IsEnabledForMode by testing the bit of Flags that matches the running OS
        ''' generation: Value1 for XP, Value2 for Vista, Value4 for Windows 7 and Value8 for
        ''' anything later. For example, Flags = Value1 Or Value4 gives True on Windows 7 and False
        ''' on Vista. A generation that matches none of these cases leaves IsEnabledForMode
        ''' unchanged.
        ''' </summary>
        Public Sub RefreshFlags()
            Select Case SettingsCollection.CurrentOsGeneration
                Case Global.Shell.WindowsVersion.WindowsXP
                    IsEnabledForMode = (Flags And PolicyFlags.Value1) <> 0
                Case Global.Shell.WindowsVersion.WindowsVista
                    IsEnabledForMode = (Flags And PolicyFlags.Value2) <> 0
                Case Global.Shell.WindowsVersion.Windows7
                    IsEnabledForMode = (Flags And PolicyFlags.Value4) <> 0
                ' Case Is > relies on the WindowsVersion enum ordering later releases above
                ' Windows7.
                Case Is > Global.Shell.WindowsVersion.Windows7
                    IsEnabledForMode = (Flags And PolicyFlags.Value8) <> 0
            End Select

            ' Recomputed on every call, so if Kind changes later, RefreshFlags must run again
            ' before HasKind reflects it.
            HasKind = Kind <> PolicyOption.Value0
        End Sub
    End Class

    ''' <summary>
    ''' A tweak with a typed value. The Value getter reads the live registry each time, and the
    ''' setter writes it, so no value is cached here.
    ''' </summary>
    Friend MustInherit Class ValueTweak(Of T0)
        Inherits TweakBase

        ''' <summary>
        ''' Apply writes OnValue only when HasEnableValue is set. ApplyDisabledValue writes OffValue only when
        ''' HasDisableValue is set.
        ''' </summary>
        Public OnValue As T0,
    OffValue As T0


        Public HasChanged As Boolean

        ''' <summary>
        ''' The value in the registry. The classes of Tweak.vb override this property; the others
        ''' read it in ApplyOff and write it in SetValue, which their callers use.
        ''' </summary>
        Public Overridable Property Value As T0
            Get
                ' The base getter and ApplyOff call each other, and so do the base setter and
                ' SetValue. A subclass must therefore override Value, or both ApplyOff and
                ' SetValue, for a read or write to complete.
                Return ApplyOff()
            End Get
            Set(ByVal value As T0)
                SetValue(value)
            End Set
        End Property

        Public Overridable Function ApplyOff() As T0
            Return Value
        End Function

        Public Overridable Sub SetValue(ByVal value As T0)
            Me.Value = value
        End Sub

        ''' <summary>
        ''' Assigning Value writes OnValue to the registry at once. Nothing happens unless the tweak
        ''' is enabled for this OS and has an enable value. withDescription only decides whether
        ''' Describe runs after the write.
        ''' </summary>
        Public Overrides Sub Apply(Optional ByVal withDescription As Boolean = True)
            If IsEnabledForMode AndAlso HasEnableValue Then
                Value = OnValue

                If withDescription Then
                    Describe()
                End If
            End If
        End Sub

        ''' <summary>
        ''' Counterpart of Apply for OffValue, gated by HasDisableValue. Describe is called after
        ''' every write here, with no option to skip it.
        ''' </summary>
        Public Overrides Sub ApplyDisabledValue()
            If IsEnabledForMode AndAlso HasDisableValue Then
                Value = OffValue
                Describe()
            End If
        End Sub


        ''' <summary>
        ''' Copies the state of the first bound control into Value, which writes it to the registry.
        ''' The early returns let a tweak that is off for this OS, has no control kind, or has a
        ''' Nothing or empty control list pass through without error.
        ''' </summary>
        Public Overrides Sub ReadControl()
            If Not IsEnabledForMode Then Return
            If ControlKind = PolicyState.Value0 Then Return
            If Controls Is Nothing Then Return
            If Controls.Count = 0 Then Return

            Dim value As Object = Nothing

            Select Case ControlKind
                Case PolicyState.Value1
                    Dim checkBox As KryptonCheckBox = DirectCast(Controls.Item(0), KryptonCheckBox)
                    value = checkBox.Checked
                Case PolicyState.Value2
                    Dim comboBox As KryptonComboBox = DirectCast(Controls.Item(0), KryptonComboBox)
                    ' SelectedIndex is -1 when no item is selected, and that -1 is passed on to
                    ' Value unchanged.
                    value = comboBox.SelectedIndex
                Case PolicyState.Value3
                    Dim numeric As NumericUpDown = CType(Controls.Item(0), NumericUpDown)
                    ' NumericUpDown.Value is a Decimal. The CType after the Select converts it to
                    ' T0.
                    value = numeric.Value
                Case PolicyState.Value4
                    Dim textBox As KryptonTextBox = DirectCast(Controls.Item(0), KryptonTextBox)
                    value = textBox.Text
            End Select

            ' Converts the boxed control value to T0 before the write. The control kind has to fit
            ' T0 for this conversion to succeed, for example a check box for a Boolean tweak.
            Me.Value = CType(value, T0)
        End Sub

        Public Overrides Sub ApplyValue(ByVal value As Object)
            ' Unlike Apply and ApplyDisabledValue, this writes without checking IsEnabledForMode.
            Me.Value = CType(value, T0)
            Describe()
        End Sub

        ''' <summary>
        ''' Builds the help text for the tweak. It shows the configured OnValue and OffValue, not
        ''' the value now in the registry. Example: Title "X", no Comment, HasEnableValue set and
        ''' OnValue True gives "X", a rule of 20 underscores, then Labels(0) + " : " + Labels(2).
        ''' </summary>
        Public Overrides Function Describe() As String
            Dim sb As New System.Text.StringBuilder

            ' Both Nothing and an empty string skip the heading and its rule.
            If Title IsNot Nothing AndAlso Title.Length > 0 Then
                sb.AppendLine(Title)
                sb.AppendLine(New String("_"c, 20))
            End If

            If Comment IsNot Nothing AndAlso Comment.Length > 0 Then
                sb.AppendLine("Comment : " + Comment)
                sb.AppendLine(New String("_"c, 20))
            End If

            ' A line appears only for each configured value, so a tweak with neither flag set
            ' shows only its heading and comment.
            If HasEnableValue Then sb.AppendLine(FormatValue(Labels(0), OnValue))
            If HasDisableValue Then sb.AppendLine(FormatValue(Labels(1), OffValue))

            Return sb.ToString()
        End Function

        ''' <summary>
        ''' Reports T0 at run time. FormatValue uses it to choose between combo-item text, Boolean
        ''' captions and plain ToString.
        ''' </summary>
        Public Overrides ReadOnly Property ValueType As Type
            Get
                Return GetType(T0)
            End Get
        End Property

        ''' <summary>
        ''' Renders one value for Describe. For an Integer bound to a combo box, a non-negative
        ''' value is an index into the combo's items, so OnValue 2 shows the text of the third item.
        ''' A Boolean maps to Labels(2) or Labels(3). Any other value uses ToString, which throws if
        ''' the value is Nothing.
        ''' </summary>
        Private Function FormatValue(ByVal label As String, ByVal value As T0) As String
            If ValueType Is GetType(Integer) Then
                If ControlKind = PolicyState.Value2 Then
                    ' Assumes Controls holds a first item whenever ControlKind is Value2.
                    Dim comboBox As KryptonComboBox = DirectCast(Controls(0), KryptonComboBox)
                    Dim index As Integer = CInt(CObj(value))

                    ' A non-negative index must be below the combo's item count, or the Items
                    ' lookup throws. A negative index, such as -1 for no selection, is printed as
                    ' a number instead.
                    If index >= 0 Then
                        Return FormatLine(label, comboBox.Items(index).ToString())
                    Else
                        Return FormatLine(label, index.ToString())
                    End If
                Else
                    Return FormatLine(label, value.ToString())
                End If
            ElseIf ValueType Is GetType(Boolean) Then
                If CBool(CObj(value)) Then
                    Return FormatLine(label, Labels(2))
                Else
                    Return FormatLine(label, Labels(3))
                End If
            Else
                Return FormatLine(label, value.ToString())
            End If
        End Function

        Private Shared Function FormatLine(ByVal label As String, ByVal text As String) As String
            Return label + " : " + text
        End Function

    End Class


    ''' <summary>
    ''' Holds the key path, value name and binding for a Boolean tweak. Value is still left to
    ''' each subclass.
    ''' </summary>
    Friend MustInherit Class FlagTweak
        Inherits ValueTweak(Of Boolean)

        Public KeyPath As String, ValueName As String,
            Binding As PolicyLevel
    End Class


    ''' <summary>
    ''' Integer counterpart of FlagTweak. It keeps a key path, a value name and a binding, plus
    ''' MinValue and MaxValue, each paired with a Has flag. Value is still left to each subclass.
    ''' </summary>
    Friend MustInherit Class IntTweak
        Inherits ValueTweak(Of Integer)


        Public Path As String, ValueName As String

        Public HasMinValue As Boolean,
            HasMaxValue As Boolean

        Public MinValue As Integer,
            MaxValue As Integer

        Public Binding As PolicyLevel
    End Class


    Friend NotInheritable Class DisablePagingExecutiveTweak
        Inherits ValueTweak(Of Boolean)


        Public Overrides Property Value As Boolean
            Get
                ' CBool makes any nonzero data read True. A missing value falls back to the
                ' default 0 and reads False.
                Return CBool(RegistryRedirector.ReadValueFromPath(RegistryRedirector.CurrentControlSetRoot + "Control\Session Manager\Memory Management",
                                     "DisablePagingExecutive", 0))
            End Get
            Set(ByVal value As Boolean)
                ' WriteConditionalValue receives the Boolean plus the on and off data, here 1 and
                ' 0, in the same order that the getters treat as True and False.
                ' DefaultValueAction.None differs from the DeleteWhenFalse passed by some tweaks
                ' below.
                RegistryRedirector.WriteConditionalValue(value, RegistryRedirector.CurrentControlSetRoot + "Control\Session Manager\Memory Management",
                     "DisablePagingExecutive", 1, 0, RegistryRedirector.DefaultValueAction.None)
            End Set
        End Property
    End Class

    Friend NotInheritable Class AeDebugAutoTweak
        Inherits ValueTweak(Of Boolean)

        Public Overrides Property Value As Boolean
            Get
                ' Inverted mapping: True means Auto holds "0". A missing value reads as the
                ' default "1", so it gives False.
                Return RegistryRedirector.ReadValueFromPath(RegistryRedirector.LocalMachineSoftware + "Microsoft\Windows NT\CurrentVersion\AeDebug", "Auto", "1") = "0"
            End Get
            Set(ByVal value As Boolean)
                ' The data order "0" then "1" keeps the same inversion as the getter, so writing
                ' True stores "0".
                RegistryRedirector.WriteConditionalValue(value, RegistryRedirector.LocalMachineSoftware + "Microsoft\Windows NT\CurrentVersion\AeDebug", "Auto", "0", "1", RegistryRedirector.DefaultValueAction.None)
            End Set
        End Property
    End Class

    Friend NotInheritable Class AutoEndTasksTweak
        Inherits ValueTweak(Of Boolean)

        Public Overrides Property Value As Boolean
            Get
                Return Global.Shell.RegistryHelper.IsValueTrue(RegistryRedirector.CurrentUserRoot + "Control Panel\Desktop", "AutoEndTasks")
            End Get
            Set(ByVal value As Boolean)
                ' Passes DeleteWhenFalse, unlike the None passed by AutoRebootTweak and several
                ' others in this file.
                RegistryRedirector.WriteConditionalValue(value, RegistryRedirector.CurrentUserRoot + "Control Panel\Desktop", "AutoEndTasks", "1", "0", RegistryRedirector.DefaultValueAction.DeleteWhenFalse)
            End Set
        End Property
    End Class


    Friend NotInheritable Class AutoRebootTweak
        Inherits ValueTweak(Of Boolean)

        Public Overrides Property Value As Boolean
            Get
                ' Because the test is > 0, negative data reads as False.
                ' DisablePagingExecutiveTweak uses CBool instead, which treats any nonzero data as
                ' True.
                Return RegistryRedirector.ReadValueFromPath(RegistryRedirector.CurrentControlSetRoot + "Control\CrashControl", "AutoReboot", 0) > 0
            End Get
            Set(ByVal value As Boolean)
                RegistryRedirector.WriteConditionalValue(value, RegistryRedirector.CurrentControlSetRoot + "Control\CrashControl", "AutoReboot", 1, 0, RegistryRedirector.DefaultValueAction.None)
            End Set
        End Property
    End Class


    Friend NotInheritable Class AutoRestartShellTweak
        Inherits ValueTweak(Of Boolean)

        Public Overrides Property Value As Boolean
            Get
                Return RegistryRedirector.ReadValueFromPath(RegistryRedirector.WinlogonKey, "AutoRestartShell", 0) > 0
            End Get
            Set(ByVal value As Boolean)
                RegistryRedirector.WriteConditionalValue(value, RegistryRedirector.WinlogonKey, "AutoRestartShell", 1, 0, RegistryRedirector.DefaultValueAction.None)
            End Set
        End Property
    End Class


    Friend NotInheritable Class AlwaysUnloadDllTweak
        Inherits ValueTweak(Of Boolean)

        Public Overrides Property Value As Boolean
            Get
                ' The state is only whether the key exists. No value inside the key is read.
                Return Global.Shell.RegistryHelper.KeyExists(RegistryRedirector.LocalMachineSoftware + "Microsoft\Windows\CurrentVersion\Explorer\AlwaysUnloadDll")
            End Get
            Set(ByVal value As Boolean)
                ' True goes through OpenKeyTracked and False deletes the whole key, so a later
                ' read after False reports False.
                If value Then
                    RegistryRedirector.OpenKeyTracked(RegistryRedirector.LocalMachineSoftware + "Microsoft\Windows\CurrentVersion\Explorer\AlwaysUnloadDll", True)
                Else
                    RegistryRedirector.DeleteKeyByPath(RegistryRedirector.LocalMachineSoftware + "Microsoft\Windows\CurrentVersion\Explorer\AlwaysUnloadDll")
                End If
            End Set
        End Property
    End Class

    Friend NotInheritable Class BootOptimizeTweak
        Inherits ValueTweak(Of Boolean)

        Public Overrides Property Value As Boolean
            Get
                ' ToUpper makes a lower-case "y" count as True. A missing value falls back to "N"
                ' and reads False.
                Return CStr(RegistryRedirector.ReadValueFromPath(RegistryRedirector.LocalMachineSoftware + "Microsoft\Dfrg\Bootoptimizefunction", "Enable", "N")).ToUpper() = "Y"
            End Get
            Set(ByVal value As Boolean)
                RegistryRedirector.WriteConditionalValue(value, RegistryRedirector.LocalMachineSoftware + "Microsoft\Dfrg\Bootoptimizefunction", "Enable", "Y", "N", RegistryRedirector.DefaultValueAction.None)
            End Set
        End Property
    End Class


    Friend NotInheritable Class CrashOnCtrlScrollTweak
        Inherits ValueTweak(Of Boolean)

        Public Overrides Property Value As Boolean
            Get
                Return RegistryRedirector.ReadValueFromPath(RegistryRedirector.CurrentControlSetRoot + "Services\i8042prt\Parameters", "CrashOnCtrlScroll", 0) > 0
            End Get
            Set(ByVal value As Boolean)
                RegistryRedirector.WriteConditionalValue(value, RegistryRedirector.CurrentControlSetRoot + "Services\i8042prt\Parameters", "CrashOnCtrlScroll", 1, 0, RegistryRedirector.DefaultValueAction.DeleteWhenFalse)
            End Set
        End Property
    End Class

    Friend NotInheritable Class NtfsMftZoneTweak
        Inherits ValueTweak(Of Integer)


        Public Overrides Property Value As Integer
            Get
                ' Passes default 0 and bounds 0 and 4, with False as the last argument. The tweaks
                ' whose upper bound is Integer.MaxValue pass True there instead.
                Return RegistryRedirector.ReadIntClamped(RegistryRedirector.CurrentControlSetRoot + "Control\FileSystem",
                                               "NtfsMftZoneReservation", 0, 0, 4, False)
            End Get
            Set(ByVal value As Integer)
                ' Passes False and Nothing as the last two arguments, as PrefetcherTweak,
                ' SuperfetchTweak and SecondLevelDataCacheTweak also do. IoPageLockLimitTweak and
                ' the two CDFS tweaks pass True and 0.
                RegistryRedirector.WriteValueUnlessDefault(RegistryRedirector.CurrentControlSetRoot + "Control\FileSystem",
                                     "NtfsMftZoneReservation", value, False, Nothing)
            End Set
        End Property
    End Class


    Friend NotInheritable Class Ntfs8dot3NameTweak
        Inherits ValueTweak(Of Boolean)


        Public Overrides Property Value As Boolean
            Get
                ' Under the same FileSystem key as the other Ntfs tweaks below. Each reads with >
                ' 0 and writes 1 or 0 with DefaultValueAction.None.
                Return RegistryRedirector.ReadValueFromPath(RegistryRedirector.CurrentControlSetRoot + "Control\FileSystem",
                                     "NtfsDisable8dot3NameCreation", 0) > 0
            End Get
            Set(ByVal value As Boolean)
                RegistryRedirector.WriteConditionalValue(value, RegistryRedirector.CurrentControlSetRoot + "Control\FileSystem",
                     "NtfsDisable8dot3NameCreation", 1, 0, RegistryRedirector.DefaultValueAction.None)
            End Set
        End Property
    End Class


    Friend NotInheritable Class NtfsLastAccessTweak
        Inherits ValueTweak(Of Boolean)

        Public Overrides Property Value As Boolean
            Get
                Return RegistryRedirector.ReadValueFromPath(RegistryRedirector.CurrentControlSetRoot + "Control\FileSystem",
                                     "NtfsDisableLastAccessUpdate", 0) > 0
            End Get
            Set(ByVal value As Boolean)
                RegistryRedirector.WriteConditionalValue(value, RegistryRedirector.CurrentControlSetRoot + "Control\FileSystem",
                     "NtfsDisableLastAccessUpdate", 1, 0, RegistryRedirector.DefaultValueAction.None)
            End Set
        End Property
    End Class

    Friend NotInheritable Class NtfsCompressionTweak
        Inherits ValueTweak(Of Boolean)

        Public Overrides Property Value As Boolean
            Get
                Return RegistryRedirector.ReadValueFromPath(RegistryRedirector.CurrentControlSetRoot + "Control\FileSystem",
                                     "NtfsDisableCompression", 0) > 0
            End Get
            Set(ByVal value As Boolean)
                RegistryRedirector.WriteConditionalValue(value, RegistryRedirector.CurrentControlSetRoot + "Control\FileSystem",
                     "NtfsDisableCompression", 1, 0, RegistryRedirector.DefaultValueAction.None)
            End Set
        End Property
    End Class


    Friend NotInheritable Class NtfsEncryptionTweak
        Inherits ValueTweak(Of Boolean)

        Public Overrides Property Value As Boolean
            Get
                Return RegistryRedirector.ReadValueFromPath(RegistryRedirector.CurrentControlSetRoot + "Control\FileSystem",
                                     "NtfsDisableEncryption", 0) > 0
            End Get
            Set(ByVal value As Boolean)
                RegistryRedirector.WriteConditionalValue(value, RegistryRedirector.CurrentControlSetRoot + "Control\FileSystem",
                     "NtfsDisableEncryption", 1, 0, RegistryRedirector.DefaultValueAction.None)
            End Set
        End Property
    End Class


    Friend NotInheritable Class NtfsEncryptPagingFileTweak
        Inherits ValueTweak(Of Boolean)

        Public Overrides Property Value As Boolean
            Get
                Return RegistryRedirector.ReadValueFromPath(RegistryRedirector.CurrentControlSetRoot + "Control\FileSystem",
                                     "NtfsEncryptPagingFile", 0) > 0
            End Get
            Set(ByVal value As Boolean)
                RegistryRedirector.WriteConditionalValue(value, RegistryRedirector.CurrentControlSetRoot + "Control\FileSystem",
                     "NtfsEncryptPagingFile", 1, 0, RegistryRedirector.DefaultValueAction.None)
            End Set
        End Property
    End Class


    Friend NotInheritable Class PrefetcherTweak
        Inherits ValueTweak(Of Integer)
        Public Overrides Property Value As Integer
            Get
                ' Bounds 0 to 3. SuperfetchTweak uses the same bounds, and both are under
                ' PrefetchParameters.
                Return RegistryRedirector.ReadIntClamped(RegistryRedirector.CurrentControlSetRoot +
                                               "Control\Session Manager\Memory Management\PrefetchParameters",
                                               "EnablePrefetcher", 0, 0, 3, False)
            End Get
            Set(ByVal value As Integer)
                RegistryRedirector.WriteValueUnlessDefault(RegistryRedirector.CurrentControlSetRoot + "Control\Session Manager\Memory Management\PrefetchParameters",
                                     "EnablePrefetcher", value, False, Nothing)
            End Set
        End Property
    End Class

    Friend NotInheritable Class SuperfetchTweak
        Inherits ValueTweak(Of Integer)


        Public Overrides Property Value As Integer
            Get
                Return RegistryRedirector.ReadIntClamped(RegistryRedirector.CurrentControlSetRoot +
                                               "Control\Session Manager\Memory Management\PrefetchParameters",
                                               "EnableSuperfetch", 0, 0, 3, False)
            End Get
            Set(ByVal value As Integer)
                RegistryRedirector.WriteValueUnlessDefault(RegistryRedirector.CurrentControlSetRoot + "Control\Session Manager\Memory Management\PrefetchParameters",
                                     "EnableSuperfetch", value, False, Nothing)
            End Set
        End Property
    End Class

    Friend NotInheritable Class LargeSystemCacheTweak
        Inherits ValueTweak(Of Boolean)

        Public Overrides Property Value As Boolean
            Get
                Return RegistryRedirector.ReadValueFromPath(RegistryRedirector.CurrentControlSetRoot + "Control\Session Manager\Memory Management",
                                     "LargeSystemCache", 0) > 0
            End Get
            Set(ByVal value As Boolean)
                RegistryRedirector.WriteConditionalValue(value, RegistryRedirector.CurrentControlSetRoot + "Control\Session Manager\Memory Management",
                     "LargeSystemCache", 1, 0, RegistryRedirector.DefaultValueAction.None)
            End Set
        End Property
    End Class


    Friend NotInheritable Class Udma66Tweak
        Inherits ValueTweak(Of Boolean)


        Public Overrides Property Value As Boolean
            Get
                ' The path fixes one numbered subkey, 0000, of a class key. Only that single
                ' instance is read and written.
                Return RegistryRedirector.ReadValueFromPath(RegistryRedirector.CurrentControlSetRoot + "Control\Class\{4D36E96A-E325-11CE-BFC1-08002BE10318}\0000",
                                     "EnableUDMA66", 0) > 0
            End Get
            Set(ByVal value As Boolean)
                RegistryRedirector.WriteConditionalValue(value, RegistryRedirector.CurrentControlSetRoot + "Control\Class\{4D36E96A-E325-11CE-BFC1-08002BE10318}\0000",
                     "EnableUDMA66", 1, 0, RegistryRedirector.DefaultValueAction.None)
            End Set
        End Property
    End Class


    Friend NotInheritable Class OptimalLayoutTweak
        Inherits ValueTweak(Of Boolean)


        Public Overrides Property Value As Boolean
            Get
                ' The default here is 1, so a missing value reads True, unlike the 0 default used
                ' by the neighbouring Boolean tweaks.
                Return RegistryRedirector.ReadValueFromPath(RegistryRedirector.LocalMachineSoftware + "Microsoft\Windows\CurrentVersion\OptimalLayout",
                                     "EnableAutoLayout", 1) > 0
            End Get
            Set(ByVal value As Boolean)
                RegistryRedirector.WriteConditionalValue(value, RegistryRedirector.LocalMachineSoftware + "Microsoft\Windows\CurrentVersion\OptimalLayout",
                     "EnableAutoLayout", 1, 0, RegistryRedirector.DefaultValueAction.None)
            End Set
        End Property
    End Class


    Friend NotInheritable Class SeparateVdmTweak
        Inherits ValueTweak(Of Boolean)

        Public Overrides Property Value As Boolean
            Get
                ' String.Compare with ignoreCase True makes "Yes" or "YES" read True. A missing
                ' value falls back to "no" and reads False.
                Return String.Compare(CStr(RegistryRedirector.ReadValueFromPath(RegistryRedirector.CurrentControlSetRoot + "Control\WOW", "DefaultSeparateVDM", "no")), "yes", True) = 0
            End Get
            Set(ByVal value As Boolean)
                RegistryRedirector.WriteConditionalValue(value, RegistryRedirector.CurrentControlSetRoot + "Control\WOW", "DefaultSeparateVDM", "yes", "no", RegistryRedirector.DefaultValueAction.None)
            End Set
        End Property
    End Class


    Friend NotInheritable Class SecondLevelDataCacheTweak
        Inherits ValueTweak(Of Integer)

        Public ReadOnly Presets As Integer()

        Public Overrides Property Value As Integer
            Get
                Return RegistryRedirector.ReadIntClamped(RegistryRedirector.CurrentControlSetRoot + "Control\Session Manager\Memory Management",
                               "SecondLevelDataCache", 0, 0, Integer.MaxValue, True)
            End Get
            Set(ByVal value As Integer)
                RegistryRedirector.WriteValueUnlessDefault(RegistryRedirector.CurrentControlSetRoot + "Control\Session Manager\Memory Management",
                                     "SecondLevelDataCache", value, False, Nothing)
            End Set
        End Property
    End Class


    Friend NotInheritable Class IoPageLockLimitTweak
        Inherits ValueTweak(Of Integer)

        Public Overrides Property Value As Integer
            Get
                Return RegistryRedirector.ReadIntClamped(RegistryRedirector.CurrentControlSetRoot + "Control\Session Manager\Memory Management",
                               "IoPageLockLimit", 0, 0, Integer.MaxValue, True)
            End Get
            Set(ByVal value As Integer)
                ' Unlike the three Integer tweaks before it, the write passes True and 0 as its
                ' last two arguments.
                RegistryRedirector.WriteValueUnlessDefault(RegistryRedirector.CurrentControlSetRoot + "Control\Session Manager\Memory Management",
                                     "IoPageLockLimit", value, True, 0)
            End Set
        End Property
    End Class

    Friend NotInheritable Class CdfsCacheSizeTweak
        Inherits ValueTweak(Of Integer)

        Public Overrides Property Value As Integer
            Get
                Return RegistryRedirector.ReadIntClamped(RegistryRedirector.CurrentControlSetRoot + "Control\FileSystem\CDFS",
                               "CacheSize", 0, 0, Integer.MaxValue, True)
            End Get
            Set(ByVal value As Integer)
                RegistryRedirector.WriteValueUnlessDefault(RegistryRedirector.CurrentControlSetRoot + "Control\FileSystem\CDFS",
                                     "CacheSize", value, True, 0)
            End Set
        End Property
    End Class


    Friend NotInheritable Class CdfsPrefetchTweak
        Inherits ValueTweak(Of Integer)

        Public Overrides Property Value As Integer
            Get
                Return RegistryRedirector.ReadIntClamped(RegistryRedirector.CurrentControlSetRoot + "Control\FileSystem\CDFS",
                               "Prefetch", 0, 0, Integer.MaxValue, True)
            End Get
            Set(ByVal value As Integer)
                RegistryRedirector.WriteValueUnlessDefault(RegistryRedirector.CurrentControlSetRoot + "Control\FileSystem\CDFS",
                                     "Prefetch", value, True, 0)
            End Set
        End Property
    End Class

    Friend NotInheritable Class NvidiaCoolBitsTweak
        Inherits ValueTweak(Of Boolean)

        Public Overrides Property Value As Boolean
            Get
                ' True only when CoolBits is exactly 3. Any other data, including other nonzero
                ' numbers, reads False, and writing True stores 3.
                Return RegistryRedirector.ReadValueFromPath(RegistryRedirector.LocalMachineSoftware + "NVIDIA Corporation\Global\NVTweak",
                                     "CoolBits", 0) = 3
            End Get
            Set(ByVal value As Boolean)
                RegistryRedirector.WriteConditionalValue(value, RegistryRedirector.LocalMachineSoftware + "NVIDIA Corporation\Global\NVTweak",
                     "CoolBits", 3, 0, RegistryRedirector.DefaultValueAction.None)
            End Set
        End Property
    End Class

    Friend NotInheritable Class Registration3dfxTweak
        Inherits ValueTweak(Of Boolean)


        Public Overrides Property Value As Boolean
            Get

                ' Compared with exactly 1, so other nonzero data reads False.
                Return RegistryRedirector.ReadValueFromPath(RegistryRedirector.LocalMachineSoftware + "3dfx Interactive\3dfx Tools\Installed\Tools\{AB040305-8AA1-11D2-8DD1-00104BB5EAD6}", "CompleteRegistration", 0) = 1
            End Get
            Set(ByVal value As Boolean)
                RegistryRedirector.WriteConditionalValue(value, RegistryRedirector.LocalMachineSoftware + "3dfx Interactive\3dfx Tools\Installed\Tools\{AB040305-8AA1-11D2-8DD1-00104BB5EAD6}", "CompleteRegistration", 1, 0, RegistryRedirector.DefaultValueAction.DeleteWhenFalse)
            End Set
        End Property
    End Class

    Friend NotInheritable Class DisableMmxTweak
        Inherits ValueTweak(Of Boolean)


        Public Overrides Property Value As Boolean
            Get
                ' This and the following tweaks share DirectDrawKey. Each one reads with CBool, so
                ' any nonzero data is True, and writes 1 or 0 with DeleteWhenFalse.
                Return CBool(RegistryRedirector.ReadValueFromPath(RegistryRedirector.DirectDrawKey, "DisableMMX", 0))
            End Get
            Set(ByVal value As Boolean)
                RegistryRedirector.WriteConditionalValue(value, RegistryRedirector.DirectDrawKey, "DisableMMX", 1, 0, RegistryRedirector.DefaultValueAction.DeleteWhenFalse)
            End Set
        End Property
    End Class

    Friend NotInheritable Class DisableAgpSupportTweak
        Inherits ValueTweak(Of Boolean)


        Public Overrides Property Value As Boolean
            Get
                Return CBool(RegistryRedirector.ReadValueFromPath(RegistryRedirector.DirectDrawKey, "DisableAGPSupport", 0))
            End Get
            Set(ByVal value As Boolean)
                RegistryRedirector.WriteConditionalValue(value, RegistryRedirector.DirectDrawKey, "DisableAGPSupport", 1, 0, RegistryRedirector.DefaultValueAction.DeleteWhenFalse)
            End Set
        End Property
    End Class

    Friend NotInheritable Class DisableWiderSurfacesTweak
        Inherits ValueTweak(Of Boolean)

        Public Overrides Property Value As Boolean
            Get
                Return CBool(RegistryRedirector.ReadValueFromPath(RegistryRedirector.DirectDrawKey, "DisableWiderSurfaces", 0))
            End Get
            Set(ByVal value As Boolean)
                RegistryRedirector.WriteConditionalValue(value, RegistryRedirector.DirectDrawKey, "DisableWiderSurfaces", 1, 0, RegistryRedirector.DefaultValueAction.DeleteWhenFalse)
            End Set
        End Property
    End Class

    Friend NotInheritable Class DisableInactivateTweak
        Inherits ValueTweak(Of Boolean)

        Public Overrides Property Value As Boolean
            Get
                Return CBool(RegistryRedirector.ReadValueFromPath(RegistryRedirector.DirectDrawKey, "DisableInactivate", 0))
            End Get
            Set(ByVal value As Boolean)
                RegistryRedirector.WriteConditionalValue(value, RegistryRedirector.DirectDrawKey, "DisableInactivate", 1, 0, RegistryRedirector.DefaultValueAction.DeleteWhenFalse)
            End Set
        End Property
    End Class


    Friend NotInheritable Class EnablePrintScreenTweak
        Inherits ValueTweak(Of Boolean)

        Public Overrides Property Value As Boolean
            Get
                Return CBool(RegistryRedirector.ReadValueFromPath(RegistryRedirector.DirectDrawKey, "EnablePrintScreen", 0))
            End Get
            Set(ByVal value As Boolean)
                RegistryRedirector.WriteConditionalValue(value, RegistryRedirector.DirectDrawKey, "EnablePrintScreen", 1, 0, RegistryRedirector.DefaultValueAction.DeleteWhenFalse)
            End Set
        End Property
    End Class


    Friend NotInheritable Class ShowFrameRateTweak
        Inherits ValueTweak(Of Boolean)

        Public Overrides Property Value As Boolean
            Get
                Return CBool(RegistryRedirector.ReadValueFromPath(RegistryRedirector.DirectDrawKey, "ShowFrameRate", 0))
            End Get
            Set(ByVal value As Boolean)
                RegistryRedirector.WriteConditionalValue(value, RegistryRedirector.DirectDrawKey, "ShowFrameRate", 1, 0, RegistryRedirector.DefaultValueAction.DeleteWhenFalse)
            End Set
        End Property
    End Class


    Friend NotInheritable Class DisableNoSysLockTweak
        Inherits ValueTweak(Of Boolean)

        Public Overrides Property Value As Boolean
            Get
                Return CBool(RegistryRedirector.ReadValueFromPath(RegistryRedirector.DirectDrawKey, "DisableNoSysLock", 0))
            End Get
            Set(ByVal value As Boolean)
                RegistryRedirector.WriteConditionalValue(value, RegistryRedirector.DirectDrawKey, "DisableNoSysLock", 1, 0, RegistryRedirector.DefaultValueAction.DeleteWhenFalse)
            End Set
        End Property
    End Class

End Namespace
