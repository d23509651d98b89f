''' <summary>
''' Declares the fTrace class, whose regions are all empty, so this code defines no fields,
''' properties or methods.
''' </summary>
Public Class fTrace

#Region "Constructor"

#End Region

#Region "Private attributes"

#End Region

#Region "Private properties"

#End Region

#Region "Public attributes"

#End Region

#Region "Public properties"

#End Region

#Region "Public methods"

#End Region

#Region "Private methods"

#End Region

#Region "Raise events"

#End Region

#Region "Events List"

#End Region

End Class
