' Shares two mutable ListViewItem lists and four service names across the whole program.
Imports System.Windows.Forms

Module ServiceLists
    Public ServiceItems As New List(Of ListViewItem)
    Public PendingItems As New List(Of ListViewItem)
    Public CriticalServices() As String = {"DcomLaunch", "PlugPlay", "RpcSs", "SamSs"}
End Module
