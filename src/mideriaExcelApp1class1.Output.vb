Imports System.Threading
Imports System.Management

Imports DevComponents.DotNetBar
Imports System.Net.NetworkInformation
Imports Microsoft.Office.Interop.Excel
Imports System.Runtime.InteropServices
Imports System.Web

Imports AddinExpress.MSO


Partial Public Class mideriaExcelApp1class1

#Region " form1 and common sheet error handler "
    '-------------------------------------------------------------------------------
#Region " Excel Error Handling "
    '------------------------------------------------------------------------------
    '   sheet ERROR_sheet_writer(exception of the writer)
    '   this is used BY the macro generator thread, to throw errors there:
    '   it may however be used by other sheet writers or more precisely by any thread:
    '------------------------------------------------------------------------------      
    Public Function ERROR_sheet_writer(ByVal e As Exception, Optional ByVal Sheet As String = "", Optional ByVal cellREF As String = "") As Integer

        ' Every error gets the same macro text. The vbCrLf and vbNewLine pairs put a blank line
        ' before and after e.Message, so the exception text sits in its own paragraph inside the
        ' cell.
        Dim text As String = (netWWW_CMDline & "*ERROR: Macro: ErrorHandlerForMACROS: This Macro function wan't able to work with the data in that cell." & vbCrLf & vbNewLine & e.Message & vbCrLf & vbNewLine)
        ' A given sheet and cell take the text; without them it goes to the active cell.
        If Sheet <> "" AndAlso cellREF <> "" Then
            mideriaWorksheet.targetACell_SetText(appLInk_xl.Worksheets(Sheet), cellREF, text)
        Else
            mideriaWorksheet.targetMACROWkscell_SetText(text)
        End If

    End Function            '   Function ERROR_sheet_writer()

#End Region

#End Region

#Region " Toolbox onEntry and SItes indentificaiton and showing on the Sheet "
    '
    '------------------------------------------------------------------------
    Public Sub SHOW_OUTPUT_DIALOG(ByVal wildCard As String)

        If wildCard <> "" Then primaryForm.SETTEXT_txt_ResultsDisplay(wildCard)
        primaryForm.Show()

    End Sub                 '   SHOW_OUTPUT_DIALOG
#End Region

End Class
