' Plain property holders: JoindBsModel groups four records, and NewBsData pairs one such group
' with two integers and a string.
Imports cspModels.Jinryo
Imports cspModels.Cs2002

Friend Class JoindBsModel
  Property TreatmentRecord As Jr
  Property TreatmentItem As Jy
  Property ClaimRecord As Ys
  Property JyReduce As JyReduce


End Class

Friend Class NewBsData
  Property Item As JoindBsModel
  Property Bilto As Integer
  Property YmdAutoList As String
  Property Chongto As Integer


End Class
