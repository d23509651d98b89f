''' <summary>
''' A contact of a person or store. CalleRex only declares variables of this type.
''' </summary>
<System.Serializable()> Public Class ContactClass
End Class
