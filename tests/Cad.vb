' The CAD program's side of each test: the registry chain that main_form's Load follows, pointed at
' a scratch folder, and the message boxes the form shows, closed and their text kept.
Module Cad
    Public ReadOnly Cp1250 As Encoding = Encoding.GetEncoding(1250)

    ''' <summary>Points the registry chain at a new scratch folder and returns its support folder.</summary>
    Function NewSupportFolder() As String
        Dim root As String = Path.Combine(Path.GetTempPath(), "cad-" & Guid.NewGuid().ToString("N"))
        Dim key As String = "HKEY_CURRENT_USER\Software\Autodesk"
        Registry.SetValue(key, "curprod", "R1")
        Registry.SetValue(key & "\R1", "curver", "C1")
        Registry.SetValue(key & "\R1\C1", "curver", "L1")
        Registry.SetValue(key & "\R1\C1\L1", "RoamableRootFolder", root)
        Return Directory.CreateDirectory(Path.Combine(root, "support")).FullName
    End Function

    ''' <summary>Writes an alias file from lines, with the CRLF line ends and code page the program uses.</summary>
    Sub WritePgp(ByVal support As String, ByVal name As String, ByVal ParamArray lines() As String)
        File.WriteAllText(Path.Combine(support, name), String.Join(vbCrLf, lines) & vbCrLf, Cp1250)
    End Sub

    ''' <summary>Shows main_form as the program does, which raises its Load.</summary>
    Function Open() As main_form
        Dim form As New main_form
        form.Show()
        Application.DoEvents()
        Return form
    End Function

    Function Find(Of T As Control)(ByVal form As Form, ByVal name As String) As T
        Return CType(form.Controls.Find(name, True)(0), T)
    End Function

    ''' <summary>Each data row's cell values in the given column; the new row is left out.</summary>
    Function Column(ByVal grid As DataGridView, ByVal index As Integer) As String()
        Return grid.Rows.Cast(Of DataGridViewRow)().Where(Function(r) Not r.IsNewRow).Select(Function(r) CStr(r.Cells(index).Value)).ToArray()
    End Function

    Function Pairs(ByVal form As Form) As String()
        Dim grid As DataGridView = Find(Of DataGridView)(form, "DataGridView1")
        Return Column(grid, 0).Zip(Column(grid, 1), Function(a, c) a & "=" & c).ToArray()
    End Function
End Module

''' <summary>While it lives, closes each message box the form shows and keeps its text.</summary>
Class MessageBoxes
    Implements IDisposable
    Public ReadOnly Seen As New List(Of String)
    Private WithEvents timer As New Timer With {.Interval = 50, .Enabled = True}

    Private Sub timer_Tick(ByVal sender As Object, ByVal e As EventArgs) Handles timer.Tick
        For Each box As Form In Application.OpenForms.Cast(Of Form)().Where(Function(f) f.GetType().Name = "MessageBoxForm").ToArray()
            Seen.Add(CStr(box.GetType().GetField("msgbox_text", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).GetValue(box)))
            box.Close()
        Next
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        timer.Dispose()
    End Sub
End Class
