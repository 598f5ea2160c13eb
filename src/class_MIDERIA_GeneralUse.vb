''' <summary>
''' General-use helpers that MainForm and frmIPsort each keep an instance of; none of them is
''' called yet.
''' </summary>
Public Class class_MIDERIA_GeneralUse
End Class
