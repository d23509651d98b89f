''' <summary>
''' A named group of products that can render itself as a button. GetButtonWithData clones a
''' template, fills in the name and product count, and wires the click to a shared event that hands
''' this list back.
''' </summary>
<System.Serializable()> _
Public Class ProductListClass
    Inherits StandardClassProceduresClass

#Region " locals "
    Private _Name As String = ""
    Private _Products As List(Of ProductClass) = New List(Of ProductClass)

#End Region

#Region " events "
    ''' <summary>
    ''' Shared, so one handler receives clicks from every list's buttons; the third argument is the
    ''' list whose button was clicked.
    ''' </summary>
    Public Shared Event InventoryClicked(ByVal sender As Object, ByVal e As System.EventArgs, ByRef TempInventory As Object)
#End Region

#Region " properties "
    Public Property Name() As String
        Get
            Return _Name
        End Get
        Set(ByVal value As String)
            _Name = value
        End Set
    End Property

    Public Property Products() As List(Of ProductClass)
        Get
            Return _Products
        End Get
        Set(ByVal value As List(Of ProductClass))
            _Products = value
        End Set
    End Property

    Public ReadOnly Property ProductsCount() As Long
        Get
            Return _Products.Count
        End Get
    End Property
#End Region

    Public Sub New()
        MyBase.new()
        WorkUIDCount += 1
        WorkUID = WorkUIDCount
    End Sub

    ''' <summary>
    ''' Replaces [Name] and [ProductCount] in the template; with the default, a list named Tools
    ''' holding 12 products shows Tools on one line and 12 on the next.
    ''' </summary>
    Public Function GetButtonWithData(ByVal TempButtonTemplate As Object, Optional ByVal TempTextTemplate As String = "[Name]" & vbCrLf & "[ProductCount]") As Windows.Forms.Button
        Dim TempButton As Windows.Forms.Button = General.GetClone(TempButtonTemplate)
        Dim ButtonText As String = TempTextTemplate
        ButtonText = Replace(ButtonText, "[Name]", _Name)
        ButtonText = Replace(ButtonText, "[ProductCount]", _Products.Count.ToString)

        TempButton.Text = ButtonText
        AddHandler TempButton.Click, AddressOf Inventory_Clicked
        Return TempButton
    End Function
    Private Sub Inventory_Clicked(ByVal sender As Object, ByVal e As System.EventArgs)
        RaiseEvent InventoryClicked(sender, e, Me)
    End Sub

End Class
