Imports System.IO
Imports System.Reflection

<Assembly: CollectionBehavior(DisableTestParallelization:=True)>

''' <summary>Drives the program the way a user does, in a folder of the test's own.</summary>
Friend Module Driver
    ''' <summary>Makes a new working folder holding the shipped Data.xml and object.mba.</summary>
    Function NewFolder() As String
        Dim folder As String = Path.Combine(Path.GetTempPath(), Path.GetRandomFileName())
        Directory.CreateDirectory(folder)
        For Each name As String In {"Data.xml", "object.mba"}
            File.Copy(Path.Combine(AppDomain.CurrentDomain.BaseDirectory, name), Path.Combine(folder, name))
        Next
        Environment.CurrentDirectory = folder
        Return folder
    End Function

    ''' <summary>Adds a row to a table of the working folder's Data.xml.</summary>
    Sub AddRow(table As String, ParamArray values As Object())
        Dim ds As New DataSet
        ds.ReadXml("Data.xml")
        ds.Tables(table).Rows.Add(values)
        ds.WriteXml("Data.xml", XmlWriteMode.WriteSchema)
    End Sub

    ''' <summary>Creates the form as Sub Main does, shows it and taps the splash.</summary>
    Function Start() As frmMain
        Dim form As New frmMain
        form.Show()
        Tap(form.pnSplash)
        Return form
    End Function

    Sub Tap(control As Control)
        GetType(Control).GetMethod("OnClick", BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(control, {EventArgs.Empty})
    End Sub

    ''' <summary>
    ''' Runs action and answers each message box it opens, the n-th with buttons(n) or, past
    ''' the list, with the last one; a box without that button is closed. Returns the texts of the boxes in order.
    ''' </summary>
    Function Answer(action As Action, ParamArray buttons As String()) As List(Of String)
        Dim said As New List(Of String)
        Dim timer As New Timer With {.Interval = 20}
        AddHandler timer.Tick,
            Sub()
                For Each box As Form In Application.OpenForms
                    If box.GetType().Name = "MessageBoxForm" Then
                        said.Add(CStr(box.GetType().GetField("msgbox_text", BindingFlags.NonPublic Or BindingFlags.Instance).GetValue(box)))
                        Dim text As String = buttons(Math.Min(said.Count, buttons.Length) - 1)
                        Dim button As Button = box.Controls.OfType(Of Button)().FirstOrDefault(Function(b) b.Text.Replace("&", "") = text)
                        If button Is Nothing Then box.Close() Else button.PerformClick()
                        Exit For
                    End If
                Next
            End Sub
        timer.Start()
        Try
            action()
        Finally
            timer.Dispose()
        End Try
        Return said
    End Function

    ''' <summary>
    ''' Taps the field on its tab, types text and leaves the field for the account list. Returns
    ''' whether the soft keyboard was enabled while the field had the focus.
    ''' </summary>
    Function Edit(field As TextBox, text As String) As Boolean
        Dim form As frmMain = CType(field.FindForm(), frmMain)
        form.tabMain.SelectedTab = CType(field.Parent, TabPage)
        field.Focus()
        Edit = form.InputPanel1.Enabled
        field.Text = text
        form.cboBankAcc.Focus()
    End Function
End Module
