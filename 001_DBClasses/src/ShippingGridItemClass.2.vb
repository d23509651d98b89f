' Holds one shipping option's length, width, height, weight and cubic limits, its metric and
' tracking flags, and a list of decimal values, one per zone. LoadFromList fills all of these from
' a versioned string list, and SetZoneValuesCount pads the zone list so callers can index it up to
' a wanted zone count.
Imports System.Collections.Generic

Public Class ShippingGridItemClass

    Property Name As String
    Property MaxLength As Decimal = 0
    Property MaxWidth As Decimal = 0
    Property MaxHeight As Decimal = 0
    Property MaxWeight As Decimal = 0

    Property MaxCubicSize As Decimal = 0
    Property IsMetric As Boolean = False
    Property HasTracking As Boolean = False
    Property ZoneValues As New List(Of Decimal)

    Property WorkUID As Long = 0

    ''' <summary>
    ''' The current IsMetric setting is always the first entry and its opposite the second, so the
    ''' list's first item reflects the stored value.
    ''' </summary>
    Public ReadOnly Property IsMetricChoiceList As List(Of String)
        Get
            Dim TempList As New List(Of String)

            If IsMetric = True Then
                TempList.Add("Yes")
                TempList.Add("No")
            Else
                TempList.Add("No")
                TempList.Add("Yes")
            End If

            Return TempList
        End Get
    End Property

    Public ReadOnly Property HasTrackingChoiceList As List(Of String)
        Get
            Dim TempList As New List(Of String)

            If HasTracking = True Then
                TempList.Add("Yes")
                TempList.Add("No")
            Else
                TempList.Add("No")
                TempList.Add("Yes")
            End If

            Return TempList
        End Get
    End Property

#Region "Functions"

    ''' <summary>
    ''' Consumes the caller's list: the version tag is removed from it, so afterwards item 0 is the
    ''' name. For "v1", items 0 to 7 are fixed fields and every item from 8 on becomes a zone value,
    ''' e.g. v1,Box,10,5,4,2,200,True,False,1.5,2.75 gives zones 1.5 and 2.75.
    ''' </summary>
    Public Sub LoadFromList(ByRef TempDataList As List(Of String))
        Dim TempVersion As String = TempDataList.Item(0) : TempDataList.RemoveAt(0) 'Get Version

        Select Case TempVersion
            Case "v1"
                Me.Name = TempDataList.Item(0)
                ' CDec throws on text that is not a number, while the zone values below go through
                ' Val, which turns unreadable text into 0.
                Me.MaxLength = CDec(TempDataList.Item(1))
                Me.MaxWidth = CDec(TempDataList.Item(2))
                Me.MaxHeight = CDec(TempDataList.Item(3))
                Me.MaxWeight = CDec(TempDataList.Item(4))
                Me.MaxCubicSize = CDec(TempDataList.Item(5))

                ' Only the exact text "True" sets the flag; anything else, including "true", gives
                ' False.
                If TempDataList.Item(6) = "True" Then
                    Me.IsMetric = True
                Else
                    Me.IsMetric = False
                End If

                If TempDataList.Item(7) = "True" Then
                    Me.HasTracking = True
                Else
                    Me.HasTracking = False
                End If

                Me.ZoneValues.Clear()
                For TempIndex As Integer = 8 To TempDataList.Count - 1
                    Dim TempZoneDecimalValue As New Decimal(Val(TempDataList.Item(TempIndex)))
                    Me.ZoneValues.Add(TempZoneDecimalValue)
                Next

            ' Any other version tag leaves every field as it was and only shows a message.
            Case Else
                MsgBox("ShippingGridItemClass->LoadFromList: Unknown ShippingGridData list version: " & TempVersion)
        End Select
    End Sub

    ''' <summary>
    ''' Only grows the list by appending zeros and never shortens it, e.g. one stored value and a
    ''' count of 3 adds two zeros.
    ''' </summary>
    Public Sub SetZoneValuesCount(ByVal TempCount As Integer)
        While Me.ZoneValues.Count < TempCount
            Me.ZoneValues.Add(0)
        End While
    End Sub

#End Region


End Class
