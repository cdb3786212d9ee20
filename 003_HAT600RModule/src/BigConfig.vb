''' <summary>
''' One configuration block of Count registers from StartAddr. Each entry keeps the factory
''' default (InitValue), the value being edited on the PC (IndataValue) and the value last read
''' from the controller (ModValue).
''' </summary>
Public Class BigConfig
    Public Class ConfigItem
        Public InitValue As UShort
        Public IndataValue As UShort
        Public ModValue As UShort
        Public Address As UShort
    End Class
    Public ConfigList As New List(Of ConfigItem)
    Public StartAddr As UShort
    Public Count As Integer
    Public Name As String

    Public Sub New(ByVal InitValues() As UShort, ByVal StartAddr As UShort, ByVal Count As Integer, ByVal Name As String)
        Me.StartAddr = StartAddr
        Me.Count = Count
        Me.Name = Name
        For i As Integer = 0 To Count - 1
            Dim c As New ConfigItem
            c.InitValue = InitValues(i)
            c.IndataValue = InitValues(i)
            c.ModValue = InitValues(i)
            c.Address = StartAddr + i
            ConfigList.Add(c)
        Next
    End Sub

    ''' <summary>Reads the block into IndataValue and ModValue.</summary>
    Public Function ReadConfig() As Boolean
        If Not ReadModValue() Then Return False
        For Each c As ConfigItem In ConfigList
            c.IndataValue = c.ModValue
        Next
        Return True
    End Function

    ''' <summary>Reads the block into ModValue only.</summary>
    Public Function ReadModValue() As Boolean
        If Not ReadWriteData(ModAddr, FunCode_Read, StartAddr, Count, 0, -1, 100) Then Return False
        For i As Integer = 0 To Count - 1
            ConfigList(i).ModValue = InData(i)
        Next
        Return True
    End Function

    ''' <summary>
    ''' Writes (function 6, one register each) every entry whose IndataValue differs from the
    ''' device's ModValue; the bar runs from BarStart over BarSpan.
    ''' </summary>
    Public Function WriteConfig(ByVal BarStart As Integer, ByVal BarSpan As Integer) As Boolean
        For i As Integer = 0 To Count - 1
            If ConfigList(i).IndataValue <> ConfigList(i).ModValue Then
                If Not ReadWriteData(ModAddr, FunCode_Write, ConfigList(i).Address, ConfigList(i).IndataValue, 0, -1, 100) Then Return False
                ConfigList(i).ModValue = ConfigList(i).IndataValue
            End If
            ProgressBarShow(BarStart + BarSpan * i \ Count)
        Next
        Return True
    End Function
End Class
