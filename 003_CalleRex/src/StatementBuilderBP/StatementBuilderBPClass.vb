Namespace Global.StatementBuilderBP
    ''' <summary>
    ''' A searchable field: the text shown, the name the statement uses, its comparers and, for a
    ''' list of sub-objects ("Emails.[SubObject]"), the fields of the sub-object.
    ''' </summary>
    Public Class StatementItemDescriptionClass
        ''' <summary>
        ''' ioYesNo and ioDate share the values of YesNo and Date, so either name matches. conSB
        ''' shows its text box for Text, its date picker for Date and neither for YesNo.
        ''' </summary>
        Public Enum eInputObjectType
            Text
            YesNo
            [Date]
            ioYesNo = YesNo
            ioDate = [Date]
        End Enum
        Public Text As String = ""
        ''' <summary>
        ''' May hold "[SubObject]", which conSB replaces with the chosen sub-field's StatementValue.
        ''' </summary>
        Public StatementValue As String = ""
        Public Comparers As New List(Of StatementItemComparerClass)
        ''' <summary>
        ''' Nothing hides the sub-field box; a list, even an empty one, shows it.
        ''' </summary>
        Public SubItems As List(Of StatementItemDescriptionClass) = Nothing
        Public InputObject As eInputObjectType = eInputObjectType.Text
        Public Overrides Function ToString() As String
            Return Text
        End Function
    End Class

    Public Class StatementItemComparerClass
        Public Text As String = ""
        Public StatementValue As String = ""
        Public Overrides Function ToString() As String
            Return Text
        End Function
    End Class

    Public Class StatementItemLinkerClass
        Public Text As String = ""
        Public Value As String = ""
        Public Overrides Function ToString() As String
            Return Text
        End Function
    End Class

    Public Class StatementBuilderBPClass
        ''' <summary>
        ''' Each call gives a new control with empty field and linker lists, which the caller fills
        ''' before calling Start.
        ''' </summary>
        Public Function GetNewControl() As conSB
            Return New conSB
        End Function
    End Class
End Namespace
