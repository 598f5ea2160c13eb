Imports Excel = Microsoft.Office.Interop.Excel

<Assembly: CollectionBehavior(DisableTestParallelization:=True)>

''' <summary>
''' Starts the add-in as the host does, on an in-memory workbook, and ends it when the test ends.
''' </summary>
Public Class Host
    Implements IDisposable

    Public ReadOnly App As New Excel.Application
    Public ReadOnly Sheet As Excel.Worksheet
    Public ReadOnly Addin As lorriTo.mideriaExcelApp1class1

    Public Sub New(ParamArray cells As String())
        App.Workbooks.Add()
        Sheet = CType(App.ActiveSheet, Excel.Worksheet)
        For i As Integer = 0 To cells.Length - 1
            Sheet.Cells(i + 1, 1).Value = cells(i)
        Next
        ' results go to the next column unless a test chooses otherwise
        SettingsTests.ResetOutputSelect("Xl_SheetOutputSelect_Ping_Summary")
        SettingsTests.ResetOutputSelect("Xl_SheetOutputSelect_Lookup_EitherResultInCell")
        lorriTo.mideriaExcelApp1class1.AddinRegister(GetType(lorriTo.mideriaExcelApp1class1))
        Addin = CType(AddinExpress.MSO.ADXAddinModule.CreateAddin("IP Tools for Excel"), lorriTo.mideriaExcelApp1class1)
        Addin.OnConnection(App)
        Sheet.Range("A1").Select()
    End Sub

    ''' <summary>Clicks the command bar button with this caption, as the user does.</summary>
    Public Sub Click(caption As String)
        Dim buttons = Addin.CommandBars().SelectMany(Function(b) b.Controls).
            SelectMany(Function(c) If(TypeOf c Is AddinExpress.MSO.ADXCommandBarPopup, CType(c, AddinExpress.MSO.ADXCommandBarPopup).Controls, New List(Of AddinExpress.MSO.ADXCommandBarControl) From {c}))
        CType(buttons.First(Function(b) b.Caption = caption), AddinExpress.MSO.ADXCommandBarButton).PerformClick()
    End Sub

    ''' <summary>Lets the windows work until the condition holds; False after timeoutMs.</summary>
    Public Shared Function WaitFor(condition As Func(Of Boolean), Optional timeoutMs As Integer = 15000) As Boolean
        Dim until = DateTime.Now.AddMilliseconds(timeoutMs)
        Do Until condition()
            If DateTime.Now > until Then Return False
            Application.DoEvents()
            Threading.Thread.Sleep(20)
        Loop
        Return True
    End Function

    ''' <summary>Closes the next modal dialog of type T as soon as it shows, after onShown has seen it.</summary>
    Public Shared Sub CloseNextDialog(Of T As Form)(Optional onShown As Action(Of T) = Nothing)
        Dim timer As New Timer With {.Interval = 100}
        AddHandler timer.Tick, Sub()
                                   Dim f = Application.OpenForms.OfType(Of T)().FirstOrDefault(Function(x) x.Visible AndAlso x.Modal)
                                   If f Is Nothing Then Return
                                   timer.Stop()
                                   timer.Dispose()
                                   If onShown IsNot Nothing Then onShown(f)
                                   f.Close()
                               End Sub
        timer.Start()
    End Sub

    Public Function Text(address As String) As String
        Return CStr(Sheet.Range(address).Text)
    End Function

    Public Sub Dispose() Implements IDisposable.Dispose
        Addin.OnDisconnection()
    End Sub
End Class
