' Builds one tab per tongue in Prg.DB.Business.Tongues, each holding a new instance of a given
' control type. Initialise rebuilds the tabs and TongueControls, and must run before the other
' methods. FillTabs then pushes values into each instance's controls, guided by their Tag.
' GetValues reads one named control's property back from every tab. All three methods rely on
' TongueControls, the tabs and the tongues sharing the same order.
Imports System.Windows.Forms
Imports DBClasses

Public Class LanguageTab
    Inherits System.Windows.Forms.TabControl

    ''' <summary>
    ''' One control per tab, in tongue order; FillTabs and GetValues use a control's position here
    ''' as its language index.
    ''' </summary>
    Public TongueControls As New List(Of Object)

    Public Sub Initialise(ByRef TempControlType As Type, Optional ByVal TempReadOnly As Boolean = False, Optional ByRef TempReplacements As Microsoft.VisualBasic.Collection = Nothing)
        ' Tabs are copied first so they can still be disposed after Clear has emptied TabPages.
        Dim OldTabs As New List(Of System.Windows.Forms.TabPage)
        For Each OldTab As System.Windows.Forms.TabPage In TabPages
            OldTabs.Add(OldTab)
        Next
        TabPages.Clear()
        For Each OldTab As System.Windows.Forms.TabPage In OldTabs
            OldTab.Dispose()
        Next
        TongueControls.Clear()

        For Each TempTongue As TongueClass In Prg.DB.Business.Tongues

            Dim TempTab As New System.Windows.Forms.TabPage
            Dim TempControl As Object = Nothing

            ' The type needs a public parameterless constructor.
            TempControl = System.Activator.CreateInstance(TempControlType)

            If Not IsNothing(TempReplacements) Then
                Dim TempReplacement As Microsoft.VisualBasic.Collection = Nothing

                ' Each replacement is a Collection keyed "Control.Name", "PropertyName" and
                ' "Value". It is applied the same way on every tab, and only to direct children of
                ' the new control with a matching Name.
                For Each TempReplacement In TempReplacements
                    Dim TempControlName As String = ""
                    Dim TempControlPropertyname As String = ""
                    Dim TempControlPropertyValue As Object = Nothing

                    TempControlName = TempReplacement.Item("Control.Name")
                    TempControlPropertyname = TempReplacement.Item("PropertyName")
                    TempControlPropertyValue = TempReplacement.Item("Value")

                    For Each TempControl2 As Control In TempControl.Controls
                        If TempControl2.Name = TempControlName Then
                            General.SetPropertyValue(TempControl2, TempControlPropertyname, TempControlPropertyValue)
                        End If
                    Next
                Next
            End If

            ' SetReadOnly is called late-bound; a control type without it throws here, and the
            ' exception is ignored, so supporting read-only is optional.
            Try
                TempControl.SetReadOnly(TempReadOnly)
            Catch ex As Exception

            End Try

            TongueControls.Add(TempControl)

            TempTab.Controls.Add(TempControl)
            TempTab.Text = TempTongue.Name

            Me.TabPages.Add(TempTab)
        Next
    End Sub

    ''' <summary>
    ''' A non-empty Tag must read "TargetProperty;SourcePath", with a ';'. For example, Tag
    ''' "Text;Name" reads TempData's Name value and sets the control's Text to its element i. So the
    ''' source value must be indexable by tab position.
    ''' </summary>
    Public Sub FillTabs(ByRef TempData As Object)
        Dim i As Integer = 0
        Dim TempControl As Control
        Dim TempParseList As List(Of Object)

        For Each TempControl In Me.TongueControls
            TempParseList = New List(Of Object)

            General.ObjectGetAllControls(TempControl, TempParseList)

            Dim TempParseControl As Object

            For Each TempParseControl In TempParseList
                If TempParseControl.Tag <> "" Then
                    Dim TempControlName As String = ""
                    Dim TempControlPropertyname As String = ""
                    Dim TempControlPropertyValue As Object = Nothing

                    TempControlName = TempParseControl.Tag.ToString.Substring(0, TempParseControl.Tag.ToString.IndexOf(";"))

                    TempControlPropertyname = TempParseControl.Tag.ToString.Substring(TempControlName.Length + 1)
                    TempControlPropertyValue = General.GetPropertyValue(TempData, TempControlPropertyname, False, False)

                    General.SetPropertyValue(TempParseControl, TempControlName, TempControlPropertyValue(i))
                End If
            Next
            ' i advances once per tongue control, so it equals the tab's position.
            i += 1
        Next

    End Sub

    ''' <summary>
    ''' Returns one value per tab, in tab order, for the control found by name inside each tongue
    ''' control.
    ''' </summary>
    Public Function GetValues(ByVal TempControlName As String, ByVal TempControlPropertyName As String) As List(Of String)
        GetValues = New List(Of String)
        For Each TempTongueControl As Object In Me.TongueControls
            Dim TempControl As Object = General.GetControlByName(TempTongueControl, TempControlName)
            GetValues.Add(General.GetPropertyValue(TempControl, TempControlPropertyName, False, False))
        Next
    End Function
End Class
