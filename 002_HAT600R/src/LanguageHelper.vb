' Switches the current thread's display and formatting culture at runtime and re-applies a form's
' localized resources, so its text and layout change without reopening it. SetLanguage sets both
' cultures, then applies the form's own "$this" entries and walks the control tree, toolstrip
' items and nested drop-down items, matching each by its Name. Any exception returns False.
Imports System
Imports System.Threading
Imports System.Globalization
Imports System.ComponentModel
Imports System.Windows.Forms


Public Class LanguageHelper
    Public Shared Function SetLanguage(ByVal languageName As String, ByVal frm As Form) As Boolean

        Try
            ' An unknown culture name throws here and is caught, so the method returns False with
            ' the cultures unchanged.
            Thread.CurrentThread.CurrentUICulture = System.Globalization.CultureInfo.GetCultureInfo(languageName)
            Thread.CurrentThread.CurrentCulture = System.Globalization.CultureInfo.GetCultureInfo(languageName)
            ' The resource manager is keyed by the form's runtime type, so it reads the resources
            ' compiled for that form class.
            Dim resources As New System.ComponentModel.ComponentResourceManager(frm.GetType())
            resources.ApplyResources(frm, "$this")
            ApplyResouce(frm, resources)
            Return True
        Catch ex As Exception
            Return False
        End Try

    End Function

    Private Shared Sub ApplyResouce(ByVal control As Control, ByVal res As ComponentResourceManager)
        For Each c As Control In control.Controls
            res.ApplyResources(c, c.Name)
            ApplyResouce(c, res)
            ' ToolStrip items are not part of Controls, so they need a separate walk.
            If (c.GetType() Is GetType(ToolStrip)) Or c.GetType().IsSubclassOf(GetType(ToolStrip)) Then
                ApplyResouce(DirectCast(c, ToolStrip), res)
            End If
        Next
    End Sub
    Private Shared Sub ApplyResouce(ByVal toolstrip As ToolStrip, ByVal resources As ComponentResourceManager)
        If toolstrip.Items.Count > 0 Then
            For Each item As ToolStripItem In toolstrip.Items
                ApplyResouce(item, resources)
            Next
        End If
    End Sub
    Private Shared Sub ApplyResouce(ByVal item As ToolStripItem, ByVal resources As ComponentResourceManager)
        resources.ApplyResources(item, item.Name)
        ' Only drop-down items own DropDownItems, so nested menus are handled by recursing into
        ' each of those items.
        If item.GetType().IsSubclassOf(GetType(ToolStripDropDownItem)) Then
            Dim parent As ToolStripDropDownItem = DirectCast(item, ToolStripDropDownItem)
            If parent.DropDownItems.Count > 0 Then
                For Each o As ToolStripItem In parent.DropDownItems
                    ApplyResouce(o, resources)
                Next
            End If
        End If
    End Sub
End Class
