''' <summary>
''' Writes text into the add-in's target cells.
''' </summary>
Public Class mideriaWorksheet

    '   the sheet that setDemoSheetOverrides registered for the API's overrides
    Public Shared SpecialsSheet As Microsoft.Office.Interop.Excel.Worksheet

    Public Shared Sub targetACell_SetText(ByVal sheet As Microsoft.Office.Interop.Excel.Worksheet, ByVal cellAddress As String, ByVal text As String)
        sheet.Range(cellAddress).Value = text
    End Sub

    ''' <summary>
    ''' Writes into the active cell, where the macro that failed was working.
    ''' </summary>
    Public Shared Sub targetMACROWkscell_SetText(ByVal text As String)
        mideriaExcelApp1class1.CurrentInstance.ExcelApp.ActiveCell.Value = text
    End Sub

    Public Shared Sub api_REGISTER_sheet_Specials_with_overrides(ByVal addin As mideriaExcelApp1class1)
        SpecialsSheet = addin.ExcelApp.ActiveSheet
    End Sub

End Class
