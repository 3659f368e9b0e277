''' <summary>
''' Switches are matched ignoring case. The keys are also spelled as literals in HashForm, so a
''' rename must change both places.
''' </summary>
Friend NotInheritable Class SettingNames
    Public Const HashAlgorithmKey As String = "HashAlgorithm"
    ''' <summary>
    ''' Không cho phép hiển thị hộp thoại
    ''' </summary>
    Public Const NoUiArgument As String = "/NoUI"
    ''' <summary>
    ''' Cải đặt thuật toán băm
    ''' </summary>
    Public Const HashArgument As String = "/HA"
    ''' <summary>
    ''' Hiển thị chữ thường
    ''' </summary>
    Public Const LowerArgument As String = "/L"
    Public Const LowerCaseKey As String = "LowerCase"

    Private Sub New()
    End Sub
End Class
