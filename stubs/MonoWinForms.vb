' Stand-in for behaviours of the .NET Framework's WinForms and printing that Mono's lack and that
' the program relies on, compiled into the program only when the build is not on Windows. At start it
' patches Mono's WinForms (through the Harmony library) to behave as on Windows:
' - A cell of the row for new records of a DataGridView that is not bound to data keeps the value
'   the program writes into it; Mono's DataGridViewCell.GetValue returns the column's default
'   there. The program writes the last record of its lists and every total row into that row.
' - Setting ListControl.ValueMember raises SelectedValueChanged; Mono's setter does not. The
'   program loads a list when a combo box bound to a table gets its value member.
' - Setting the DisplayMember of a list bound to data raises SelectedValueChanged once the items
'   show the new member, as the .NET Framework does when it refills the items; Mono's does not. The
'   program tests the combo box's Text ("Tất cả") in that handler.
' - ListControl.SelectedValue finds the item whose value equals the one given once converted to
'   the type of the values (a number given as text finds that number); Mono's compares as given.
' - Text drawn with TextFormatFlags.TextBoxControl (a button's label, a grid cell's text) shows a
'   line taller than its box, clipped, as the .NET Framework draws it; Mono turns that flag into
'   StringFormatFlags.LineLimit and draws nothing (the login button, the bold total rows of a list).
' - A letter typed into a message box that names none of its buttons does nothing, as on Windows;
'   Mono's reads a third button for "i" and ends the program when the box has fewer.
' - An address (http or https) started through the shell goes to xdg-open, which hands it to the
'   browser as Windows does; Mono's Process.Start throws "Cannot find the specified file" for it.
' - A file dialog whose remembered folder is gone opens in an existing folder and takes a file's full
'   path, as on Windows; Mono's falls back to the Desktop folder and, where that folder does not
'   exist, refuses every path typed in with "... does not exist" (a picture, an Excel sheet).
' - A page is drawn in hundredths of an inch, as PrintPageEventArgs.PageBounds says; Mono's printer
'   graphics take a unit as a point, so every page came out larger by 100/72.
Namespace My
    Partial Friend Class MyApplication
        Private Sub PatchWinForms(sender As Object, e As ApplicationServices.StartupEventArgs) Handles Me.Startup
            MonoWinForms.Install()
        End Sub
    End Class
End Namespace

Friend Module MonoWinForms
    Private installed As Boolean
    Private ReadOnly stored As Reflection.FieldInfo = GetType(DataGridViewCell).GetField("valuex", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance)
    Private ReadOnly gridOfRows As Reflection.PropertyInfo = GetType(DataGridViewRowCollection).GetProperty("DataGridView", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance)
    Private ReadOnly boxButtons As Reflection.FieldInfo = GetType(MessageBox).GetNestedType("MessageBoxForm", Reflection.BindingFlags.NonPublic).GetField("buttons", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance)
    Private ReadOnly dialogFolder As Reflection.FieldInfo = GetType(FileDialog).GetField("lastFolder", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance)
    Private ReadOnly selectedValueChanged As Reflection.MethodInfo = GetType(ListControl).GetMethod("OnSelectedValueChanged", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance)

    Friend Sub Install()
        If installed Then Return
        installed = True
        Dim patcher As New HarmonyLib.Harmony("Phan_mem_ban_ao_quan.MonoWinForms")
        patcher.Patch(HarmonyLib.AccessTools.Method(GetType(DataGridViewCell), "GetValue"), prefix:=New HarmonyLib.HarmonyMethod(GetType(MonoWinForms), NameOf(GetValuePrefix)))
        patcher.Patch(HarmonyLib.AccessTools.Method(GetType(DataGridViewRowCollection), "Clear"), postfix:=New HarmonyLib.HarmonyMethod(GetType(MonoWinForms), NameOf(RowsClearPostfix)))
        patcher.Patch(HarmonyLib.AccessTools.PropertySetter(GetType(ListControl), "ValueMember"),
                      prefix:=New HarmonyLib.HarmonyMethod(GetType(MonoWinForms), NameOf(ValueMemberPrefix)),
                      postfix:=New HarmonyLib.HarmonyMethod(GetType(MonoWinForms), NameOf(ValueMemberPostfix)))
        patcher.Patch(HarmonyLib.AccessTools.PropertySetter(GetType(ListControl), "DisplayMember"),
                      prefix:=New HarmonyLib.HarmonyMethod(GetType(MonoWinForms), NameOf(DisplayMemberPrefix)),
                      postfix:=New HarmonyLib.HarmonyMethod(GetType(MonoWinForms), NameOf(DisplayMemberPostfix)))
        patcher.Patch(HarmonyLib.AccessTools.Method(GetType(TextRenderer), "FlagsToStringFormat"), postfix:=New HarmonyLib.HarmonyMethod(GetType(MonoWinForms), NameOf(StringFormatPostfix)))
        patcher.Patch(HarmonyLib.AccessTools.Method(boxButtons.DeclaringType, "ProcessDialogChar"), prefix:=New HarmonyLib.HarmonyMethod(GetType(MonoWinForms), NameOf(DialogCharPrefix)))
        patcher.Patch(HarmonyLib.AccessTools.PropertySetter(GetType(ListControl), "SelectedValue"), prefix:=New HarmonyLib.HarmonyMethod(GetType(MonoWinForms), NameOf(SelectedValuePrefix)))
        patcher.Patch(HarmonyLib.AccessTools.Method(GetType(Process), "Start", Type.EmptyTypes), prefix:=New HarmonyLib.HarmonyMethod(GetType(MonoWinForms), NameOf(ProcessStartPrefix)))
        patcher.Patch(HarmonyLib.AccessTools.Method(GetType(FileDialog), "ReadConfigValues"), postfix:=New HarmonyLib.HarmonyMethod(GetType(MonoWinForms), NameOf(DialogFolderPostfix)))
        patcher.Patch(HarmonyLib.AccessTools.Method(GetType(Printing.PrintDocument), "OnPrintPage"), prefix:=New HarmonyLib.HarmonyMethod(GetType(MonoWinForms), NameOf(PrintPagePrefix)))
    End Sub

    ''' <summary>For the row for new records of an unbound grid, the value written into the cell.</summary>
    Friend Function GetValuePrefix(__instance As DataGridViewCell, ByRef __result As Object) As Boolean
        Dim grid As DataGridView = __instance.DataGridView
        If grid IsNot Nothing AndAlso grid.DataSource Is Nothing AndAlso __instance.OwningRow IsNot Nothing AndAlso
           __instance.OwningRow.Index >= 0 AndAlso __instance.OwningRow.Index = grid.NewRowIndex Then
            __result = stored.GetValue(__instance)
            Return False
        End If
        Return True
    End Function

    ''' <summary>After the rows of an unbound grid are cleared, its row for new records holds no value.</summary>
    Friend Sub RowsClearPostfix(__instance As DataGridViewRowCollection)
        Dim grid As DataGridView = CType(gridOfRows.GetValue(__instance), DataGridView)
        If grid Is Nothing OrElse grid.DataSource IsNot Nothing OrElse grid.NewRowIndex < 0 Then Return
        For Each cell As DataGridViewCell In grid.Rows(grid.NewRowIndex).Cells
            stored.SetValue(cell, Nothing)
        Next
    End Sub

    Friend Sub ValueMemberPrefix(__instance As ListControl, ByRef __state As String)
        __state = __instance.ValueMember
    End Sub

    Friend Sub ValueMemberPostfix(__instance As ListControl, __state As String)
        If __instance.ValueMember <> __state Then selectedValueChanged.Invoke(__instance, {EventArgs.Empty})
    End Sub

    Friend Sub DisplayMemberPrefix(__instance As ListControl, ByRef __state As String)
        __state = __instance.DisplayMember
    End Sub

    Friend Sub DisplayMemberPostfix(__instance As ListControl, __state As String)
        If __instance.DisplayMember <> __state AndAlso __instance.DataSource IsNot Nothing Then selectedValueChanged.Invoke(__instance, {EventArgs.Empty})
    End Sub

    Friend Sub StringFormatPostfix(__result As StringFormat)
        __result.FormatFlags = __result.FormatFlags And Not StringFormatFlags.LineLimit
    End Sub

    ''' <summary>"i" (Ignore) is left to the box only when it has a third button.</summary>
    Friend Function DialogCharPrefix(__instance As Form, charCode As Char) As Boolean
        Return Char.ToLowerInvariant(charCode) <> "i"c OrElse CType(boxButtons.GetValue(__instance), Button())(2) IsNot Nothing
    End Function

    Friend Sub SelectedValuePrefix(__instance As ListControl, ByRef value As Object)
        If value Is Nothing OrElse __instance.DataSource Is Nothing OrElse __instance.ValueMember = "" OrElse __instance.BindingContext Is Nothing Then Return
        For Each item As Object In CType(__instance.BindingContext(__instance.DataSource), CurrencyManager).List
            Dim member As ComponentModel.PropertyDescriptor = ComponentModel.TypeDescriptor.GetProperties(item).Find(__instance.ValueMember, True)
            Dim itemValue As Object = If(member Is Nothing, Nothing, member.GetValue(item))
            If itemValue IsNot Nothing AndAlso itemValue.GetType() IsNot value.GetType() AndAlso
               Convert.ToString(itemValue, Globalization.CultureInfo.InvariantCulture) = Convert.ToString(value, Globalization.CultureInfo.InvariantCulture) Then
                value = itemValue
                Return
            End If
        Next
    End Sub

    Friend Sub ProcessStartPrefix(__instance As Process)
        Dim start As ProcessStartInfo = __instance.StartInfo
        If start.UseShellExecute AndAlso (start.FileName.StartsWith("http://") OrElse start.FileName.StartsWith("https://")) Then
            start.Arguments = """" & start.FileName & """"
            start.FileName = "xdg-open"
            start.UseShellExecute = False
        End If
    End Sub

    ''' <summary>Where Mono falls back to a Desktop folder that does not exist, the dialog opens in the current folder, as it does with no remembered folder.</summary>
    Friend Sub DialogFolderPostfix(__instance As FileDialog)
        If CStr(dialogFolder.GetValue(__instance)) = "Desktop://" AndAlso Not IO.Directory.Exists(Environment.GetFolderPath(Environment.SpecialFolder.DesktopDirectory)) Then
            dialogFolder.SetValue(__instance, Environment.CurrentDirectory)
        End If
    End Sub

    Friend Sub PrintPagePrefix(e As Printing.PrintPageEventArgs)
        e.Graphics.ScaleTransform(0.72F, 0.72F)
    End Sub
End Module
