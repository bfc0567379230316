Imports System.Reflection
Imports System.Threading

''' <summary>
''' Runs every Sub named Test… of the test modules. Each test gets an empty data folder and
''' settings beside the program, starts the real Form1 as the program does and drives it through
''' its controls. Message boxes are answered by a timer: with the next queued answer, else No for
''' a question and OK otherwise; the input box gets VstupníText.
''' </summary>
Module Program
    Public ReadOnly AppDir As String = AppDomain.CurrentDomain.BaseDirectory.TrimEnd("/"c, "\"c)
    Public Uživatel As String
    Private Aplikace As Object
    Public Data As String
    Public Zprávy As New List(Of String)
    Public Odpovědi As New Queue(Of DialogResult)
    Public VstupníText As String = ""
    Private Otevřená As New Dictionary(Of Form, Date)
    Private WithEvents Hlídač As New Windows.Forms.Timer With {.Interval = 100}

    Function Main() As Integer
        ' The program's MyApplication, made here as its start makes it, signs in the Windows user.
        Dim projekt = GetType(Form1).Assembly.GetType("Gold_MyMemory.My.MyProject")
        Aplikace = projekt.GetProperty("Application", BindingFlags.NonPublic Or BindingFlags.Static).GetValue(Nothing)
        Uživatel = projekt.GetProperty("User", BindingFlags.NonPublic Or BindingFlags.Static).GetValue(Nothing).Name
        If Uživatel = "" Then Throw New Exception("bez uživatele by data ležela přímo ve složce testů")
        Data = AppDir & "\" & Uživatel
        Hlídač.Start()
        Dim prošlo, selhalo As Integer
        For Each modul In GetType(Program).Assembly.GetTypes().Where(Function(t) t.Name.EndsWith("Tests"))
            For Each test In modul.GetMethods(BindingFlags.Public Or BindingFlags.Static).Where(Function(m) m.Name.StartsWith("Test"))
                Připravit()
                Try
                    test.Invoke(Nothing, Nothing)
                    prošlo += 1 : Console.WriteLine("PASS " & modul.Name & "." & test.Name)
                Catch ex As TargetInvocationException
                    selhalo += 1 : Console.WriteLine("FAIL " & modul.Name & "." & test.Name & ": " & ex.InnerException.ToString)
                End Try
                For Each okno In Application.OpenForms.OfType(Of Form1).ToList
                    okno.Close() : okno.Dispose()
                Next
                Pumpovat(100)
            Next
        Next
        Console.WriteLine(prošlo & " passed, " & selhalo & " failed")
        Return If(selhalo = 0, 0, 1)
    End Function

    ''' <summary>Empty data folder and settings; no backup on closing unless a test sets it.</summary>
    Sub Připravit()
        For Each soubor In {"set.ini", "CO.ini", "styles.ini", "log.ini", "dwn.txt"}
            If File.Exists(AppDir & "/" & soubor) Then File.Delete(AppDir & "/" & soubor)
        Next
        For Each složka In {Data, AppDir & "\Backup", AppDir & "\Layout"}
            If My.Computer.FileSystem.DirectoryExists(složka) Then My.Computer.FileSystem.DeleteDirectory(složka, FileIO.DeleteDirectoryOption.DeleteAllContents)
        Next
        My.Computer.FileSystem.CreateDirectory(Data)
        File.WriteAllText(AppDir & "/set.ini", "[General]" & vbLf & "BackupSHDL=never" & vbLf)
        Zprávy.Clear() : Odpovědi.Clear() : VstupníText = ""
    End Sub

    Private Sub Hlídač_Tick(sender As Object, e As EventArgs) Handles Hlídač.Tick
        For Each okno In Application.OpenForms.Cast(Of Form).Where(Function(f) f.Modal).ToList
            Dim text = okno.GetType.GetField("msgbox_text", BindingFlags.NonPublic Or BindingFlags.Instance)
            If text IsNot Nothing Then
                Zprávy.Add(CStr(text.GetValue(okno)))
                Dim otázka = okno.GetType.GetField("msgbox_buttons", BindingFlags.NonPublic Or BindingFlags.Instance).GetValue(okno) = MessageBoxButtons.YesNo
                okno.DialogResult = If(Odpovědi.Count > 0, Odpovědi.Dequeue, If(otázka, DialogResult.No, DialogResult.OK))
            ElseIf Not Otevřená.ContainsKey(okno) Then
                ' Other dialogs stay open a moment, so that a print preview lays out its pages.
                Otevřená(okno) = Now
            ElseIf Now > Otevřená(okno).AddMilliseconds(700) Then
                Otevřená.Remove(okno)
                For Each pole In okno.Controls.OfType(Of TextBox)
                    pole.Text = VstupníText
                Next
                ' A file dialog takes its preset FileName only through its own Open button.
                Dim otevřít = okno.Controls.OfType(Of Button).FirstOrDefault(Function(b) b.Text.Replace("&", "") = "Open")
                If otevřít IsNot Nothing Then otevřít.PerformClick() Else okno.DialogResult = DialogResult.OK
            End If
        Next
    End Sub

    Sub Pumpovat(ByVal ms As Integer)
        Dim konec = Now.AddMilliseconds(ms)
        Do While Now < konec
            Application.DoEvents() : Thread.Sleep(10)
        Loop
    End Sub

    Sub Čekat(ByVal podmínka As Func(Of Boolean), ByVal popis As String)
        Dim konec = Now.AddSeconds(30)
        Do Until podmínka()
            If Now > konec Then Throw New Exception("Nedočkali jsme se: " & popis)
            Application.DoEvents() : Thread.Sleep(10)
        Loop
    End Sub

    ''' <summary>
    ''' Starts the window with the given command line, as the program's start does, and waits
    ''' until the start-up update and activation check has run.
    ''' </summary>
    Function Spustit(ByVal ParamArray argumenty() As String) As Form1
        Aplikace.GetType.GetProperty("InternalCommandLine", BindingFlags.NonPublic Or BindingFlags.Instance).SetValue(Aplikace, New ObjectModel.ReadOnlyCollection(Of String)(argumenty))
        Dim okno As New Form1
        okno.Show()
        Čekat(Function() okno.aktivováno <> -1, "kontrola při startu")
        Pumpovat(300)
        Return okno
    End Function

    ''' <summary>Clicks a control or a ButtonSpec as the mouse would.</summary>
    Sub Klik(ByVal prvek As Object)
        If TypeOf prvek Is Control Then
            prvek.GetType.GetMethod("OnClick", BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(prvek, {EventArgs.Empty})
        Else
            prvek.PerformClick()
        End If
        Pumpovat(50)
    End Sub

    ''' <summary>Opens a note from the "Strom" page of the options panel.</summary>
    Sub Otevřít(ByVal f As Form1, ByVal skupina As Integer, ByVal poznámka As Integer)
        f.tabMožnosti.SelectedTabPageIndex = 1
        Klik(f.tabMožnosti)
        f.treePoznámky.SelectedNode = Nothing
        f.treePoznámky.SelectedNode = f.treePoznámky.Nodes(skupina).Nodes(poznámka)
        Pumpovat(50)
    End Sub

    ''' <summary>Opens the named note of the first group.</summary>
    Sub Otevřít(ByVal f As Form1, ByVal poznámka As String)
        Otevřít(f, 0, f.treePoznámky.Nodes(0).Nodes.Cast(Of TreeNode).ToList.FindIndex(Function(n) n.Text = poznámka))
    End Sub

    Sub Poznámka(ByVal skupina As String, ByVal název As String, ByVal text As String)
        My.Computer.FileSystem.CreateDirectory(Data & "\" & skupina)
        Using rtb As New RichTextBox
            rtb.Text = text
            rtb.SaveFile(Data & "\" & skupina & "\" & název, RichTextBoxStreamType.RichText)
        End Using
    End Sub

    Function TextPoznámky(ByVal cesta As String) As String
        Using rtb As New RichTextBox
            rtb.LoadFile(cesta, RichTextBoxStreamType.RichText)
            Return rtb.Text.TrimEnd()
        End Using
    End Function

    Sub Ověřit(ByVal podmínka As Boolean, ByVal popis As String)
        If Not podmínka Then Throw New Exception(popis)
    End Sub
End Module
