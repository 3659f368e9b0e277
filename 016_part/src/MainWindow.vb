Imports System.Reflection

''' <summary>
''' Lists the services that ServiceRegistry manages and this system has, each with its start type;
''' a checked row is a service that may start, an unchecked one is disabled. Apply writes the rows
''' changed since the list was read (the critical services keep their state), Default and
''' Recommended apply the two start-type profiles.
''' </summary>
Public Class MainWindow
    Private _loading As Boolean

    Public Sub New()
        InitializeComponent()
        LoadServices()
    End Sub

    ''' <summary>
    ''' One row for each Get...StartType/Set...StartType pair whose service is installed (the
    ''' getter answers -1 for a missing key); the setter goes in the row's Tag.
    ''' </summary>
    Private Sub LoadServices()
        _loading = True
        LV.BeginUpdate()
        LV.Items.Clear()
        ServiceItems.Clear()
        PendingItems.Clear()
        For Each getter As MethodInfo In GetType(ServiceRegistry).GetMethods(BindingFlags.Public Or BindingFlags.Static)
            If Not (getter.Name.StartsWith("Get") AndAlso getter.Name.EndsWith("StartType")) Then Continue For
            Dim name As String = getter.Name.Substring(3, getter.Name.Length - 12)
            Dim startType As Integer = CInt(getter.Invoke(Nothing, Nothing))
            If startType = -1 Then Continue For
            Dim item As New ListViewItem(New String() {name, CType(startType, ServiceStartupType).ToString()})
            item.Tag = GetType(ServiceRegistry).GetMethod("Set" & name & "StartType")
            item.Checked = startType <> ServiceStartupType.Disabled
            If CriticalServices.Contains(name) Then item.ForeColor = SystemColors.GrayText
            ServiceItems.Add(item)
        Next
        LV.Items.AddRange(ServiceItems.ToArray())
        LV.EndUpdate()
        _loading = False
    End Sub

    ''' <summary>
    ''' A critical service's row takes its check back at once (Mono ignores a refusal in ItemCheck).
    ''' </summary>
    Private Sub LV_ItemChecked(ByVal sender As Object, ByVal e As ItemCheckedEventArgs) Handles LV.ItemChecked
        If _loading Then Return
        If CriticalServices.Contains(e.Item.Text) Then
            _loading = True
            e.Item.Checked = Not e.Item.Checked
            _loading = False
        ElseIf Not PendingItems.Contains(e.Item) Then
            PendingItems.Add(e.Item)
        End If
    End Sub

    ''' <summary>
    ''' An unchecked row disables its service (1), a checked one gives it back its default (0).
    ''' </summary>
    Private Sub BApply_Click(ByVal sender As Object, ByVal e As EventArgs) Handles BApply.Click
        For Each item As ListViewItem In PendingItems
            DirectCast(item.Tag, MethodInfo).Invoke(Nothing, New Object() {If(item.Checked, 0, 1)})
        Next
        LoadServices()
    End Sub

    Private Sub BDefault_Click(ByVal sender As Object, ByVal e As EventArgs) Handles BDefault.Click
        ServiceStartupProfiles.ApplyPrimaryStartTypes()
        LoadServices()
    End Sub

    Private Sub BRecommended_Click(ByVal sender As Object, ByVal e As EventArgs) Handles BRecommended.Click
        ServiceStartupProfiles.ApplySecondaryStartTypes()
        LoadServices()
    End Sub
End Class
