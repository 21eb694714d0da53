''' <summary>
''' The dialogs' mDataFiller field type: the dialogs fill their combos through frmUI.DataFill,
''' so nothing creates it and it has no members.
''' </summary>
Public Class clsDataFiller
End Class
