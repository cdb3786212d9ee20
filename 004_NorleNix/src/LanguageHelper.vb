' Switches the thread's culture to a named language and reapplies a form's localized resources,
' first to the form itself, then by recursion to every nested control and, for tool strips, every
' item and drop-down item, each by its Name. Any error, such as an unknown culture name, makes
' SetLanguage return False.
Imports System.Globalization
Imports System.Windows.Forms
Imports System.Threading

''' <summary>
''' 多语言支持
''' </summary>
''' <remarks></remarks>
Public Class LanguageHelper
    Public Shared Function SetLanguage(ByVal languageName As String, ByVal frm As Form) As Boolean
        Try

            Thread.CurrentThread.CurrentUICulture = CultureInfo.GetCultureInfo(languageName)
            ' The UI culture, which selects the resource files, and the formatting culture are
            ' both set on the calling thread only.
            Thread.CurrentThread.CurrentCulture = CultureInfo.GetCultureInfo(languageName)

            Dim res As New System.ComponentModel.ComponentResourceManager(frm.GetType)
            res.ApplyResources(frm, "$this")

            ApplyResouce(frm, res)  ''版本2 增加
            Return True
        Catch ex As Exception
            Return False
        End Try
    End Function
    Private Shared Sub ApplyResouce(ByVal control As Control, ByVal res As System.ComponentModel.ComponentResourceManager)
        For Each c As Control In control.Controls
            res.ApplyResources(c, c.Name)

            ApplyResouce(c, res)

            ' Tool strip items are not in Controls, so menus and tool strips need the item walk;
            ' the test matches ToolStrip and any derived type such as MenuStrip.
            If c.GetType Is GetType(ToolStrip) Or c.GetType.IsSubclassOf(GetType(ToolStrip)) Then
                ApplyResouce(CType(c, ToolStrip), res)
            End If

        Next
    End Sub

    Private Shared Sub ApplyResouce(ByVal toolstrip As ToolStrip, ByVal resources As System.ComponentModel.ComponentResourceManager)
        If toolstrip.Items.Count > 0 Then
            For Each item As ToolStripItem In toolstrip.Items
                ApplyResouce(item, resources)
            Next
        End If
    End Sub

    Private Shared Sub ApplyResouce(ByVal item As ToolStripItem, ByVal resources As System.ComponentModel.ComponentResourceManager)
        resources.ApplyResources(item, item.Name)
        ' Only drop-down items carry child items, so nested menus are reached by recursing into
        ' DropDownItems.
        If item.GetType.IsSubclassOf(GetType(ToolStripDropDownItem)) Then
            Dim ddItem As ToolStripDropDownItem = item
            If ddItem.DropDownItems.Count > 0 Then
                For Each _item As ToolStripItem In ddItem.DropDownItems
                    ApplyResouce(_item, resources)
                Next
            End If
        End If
    End Sub

End Class
