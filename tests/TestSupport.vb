Imports System.Reflection
Imports Mono.Data.Sqlite
Imports PTRupdateTool

<Assembly: CollectionBehavior(DisableTestParallelization:=True)>

Module TestSupport

    ''' <summary>A ProductMaster row, in the column order of Schema.sql.</summary>
    Function Product(id As Integer, itemName As String, company As String, division As String, category As String, gstRate As Object, vatRate As String, sellingRate As Decimal, mrp As Decimal, stock As Decimal) As Object()
        Return {id, "IC" & id, itemName, company.Substring(0, 3).ToUpper(), company, division, category, gstRate, vatRate, sellingRate, sellingRate - 5, mrp, "B" & id, stock}
    End Function

    ''' <summary>
    ''' Makes a product database from Schema.sql with these rows, joins it to the program as
    ''' Module1.main does (product "SampleRetail" of App.config), starts with an empty error log and
    ''' returns the window with its filters loaded, as frmPTR_Load leaves it.
    ''' </summary>
    Function OpenWindow(withSchema As Boolean, ParamArray products As Object()()) As frmPTR
        Dim folder = IO.Path.Combine(IO.Path.GetTempPath(), "PTRupdateTool.Tests", Guid.NewGuid().ToString("N"))
        IO.Directory.CreateDirectory(folder)
        AppDomain.CurrentDomain.SetData("DataDirectory", folder)
        Using con As New SqliteConnection("Data Source=" & IO.Path.Combine(folder, "Shop.db")), cmd = con.CreateCommand()
            con.Open()
            cmd.CommandText = If(withSchema, IO.File.ReadAllText(IO.Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "Schema.sql")), "create table ProductMaster (x int)")
            cmd.ExecuteNonQuery()
            cmd.CommandText = "insert into ProductMaster values (" & String.Join(",", Enumerable.Range(0, 14).Select(Function(i) "@p" & i)) & ")"
            For Each row In products
                cmd.Parameters.Clear()
                For i = 0 To row.Length - 1
                    cmd.Parameters.AddWithValue("@p" & i, row(i))
                Next
                cmd.ExecuteNonQuery()
            Next
        End Using

        InitApplicationPrep("SampleRetail")
        initializeConnectionObject("SampleRetail")
        conobj = New classConnection("Shop")
        IO.File.Delete(ErrorLogFile)
        Dim form As New frmPTR
        form.LoadFilters()
        Return form
    End Function

    Function ErrorLog() As String
        Return If(IO.File.Exists(ErrorLogFile), IO.File.ReadAllText(ErrorLogFile), "")
    End Function

    Function Items(combo As ComboBox) As String()
        Return Enumerable.Range(0, combo.Items.Count).Select(Function(i) combo.GetItemText(combo.Items(i))).ToArray()
    End Function

    Sub Choose(combo As ComboBox, text As String)
        combo.SelectedIndex = combo.FindStringExact(text)
    End Sub

    ''' <summary>
    ''' Runs one of the window's event handlers, such as a button's click, and returns the text of
    ''' every message box that it showed, each closed as soon as it is open.
    ''' </summary>
    Function Raise(form As frmPTR, handler As String) As List(Of String)
        Dim messages As New List(Of String)
        Using timer As New Timer With {.Interval = 50}
            AddHandler timer.Tick,
                Sub()
                    For Each box In Application.OpenForms.Cast(Of Form)().Where(Function(f) f.GetType().Name = "MessageBoxForm").ToList()
                        ' Mono's message box keeps its text in this field.
                        messages.Add(CStr(box.GetType().GetField("msgbox_text", BindingFlags.NonPublic Or BindingFlags.Instance).GetValue(box)))
                        box.Close()
                    Next
                End Sub
            timer.Start()
            GetType(frmPTR).GetMethod(handler, BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(form, {form, EventArgs.Empty})
        End Using
        Return messages
    End Function

End Module
