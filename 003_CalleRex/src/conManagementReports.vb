''' <summary>
''' Builds, on first initialisation, a flow menu that fills this control and offers two report
''' pages, Taxes and Inventory, each hosting its own report control. Initialise must be called
''' before the menu appears, and later calls do nothing.
''' </summary>
Public Class conManagementReports

#Region "Variable"

    ''' <summary>
    ''' Set on the first Initialise call, so repeat calls never add a second menu.
    ''' </summary>
    Private Initialized As Boolean = False

    Private WithEvents UI As UIClass = Prg.UI

    Private WithEvents MyFlowMenu As conFlowMenu = Nothing

    '+
    '   Pictures holder
    '-
    Dim MyPicturesHolderBig As Object = fHolder.ilButtonPictures50
    ''' <summary>
    ''' The big and mini image lists are both looked up by the same key for each button.
    ''' </summary>
    Dim MyPicturesHolderMini As Object = fHolder.ilButtonPictures25

#End Region

    Public Sub Initialise()

        If Initialized = False Then

            Initialized = True

            '***************************************************************
            '   Init menu
            '***************************************************************
            MyFlowMenu = New conFlowMenu(UIClass.eMenuButtonsItem.Main, UIClass.eMenuButtonsStyles.SmallIcon)
            MyFlowMenu.Name = "FlowManagement"
            MyFlowMenu.FlowNoteSection = "ManagementReports"
            MyFlowMenu.Initialise()
            MyFlowMenu.AddButton("Taxes", "Sales", New conManagementReportsTaxes, _
                                 MyPicturesHolderBig.Images("Taxes"), MyPicturesHolderMini.Images("Taxes"))
            MyFlowMenu.AddButton("Inventory", "Inventory", New conManagementReportsInventory, _
                                 MyPicturesHolderBig.Images("Products"), MyPicturesHolderMini.Images("Products"))
            MyFlowMenu.Dock = DockStyle.Fill
            ' Taxes is selected before the menu is added to Controls.
            MyFlowMenu.SelectButton("Taxes")
            '>> Universal add to controls
            Dim Completed As Boolean = False
            ' Repeats Controls.Add until it returns without throwing, running DoEvents to process
            ' pending messages between attempts.
            Do
                Try
                    Me.Controls.Add(MyFlowMenu)
                    Completed = True
                Catch ex As Exception
                    Application.DoEvents()
                End Try
            Loop While Completed = False

        End If

    End Sub

End Class
