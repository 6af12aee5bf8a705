Imports System.Collections.Concurrent
Imports System.IO
Imports System.Threading
Imports Mono.Data.Sqlite

<Assembly: CollectionBehavior(DisableTestParallelization:=True)>

''' <summary>
''' Runs the program as a user does: its form on one thread of its own, in a fresh folder with
''' FENDEDOR.ini and a database made from the shipped schema. Message boxes get the answer in
''' Antwort, and their texts are kept in Meldungen; other dialogs get OK, or Cancel while
''' Dialog_Abbrechen is set.
''' </summary>
Friend Module Programm
    Private ReadOnly Auftraege As New BlockingCollection(Of Action)
    Private UI_Thread As Thread
    Friend Ordner As String
    Friend Antwort As DialogResult = DialogResult.Yes
    Friend ReadOnly Meldungen As New List(Of String)
    Friend Dialog_Abbrechen As Boolean

    ''' <summary>
    ''' Runs a test on the program's thread; a failure there fails the test.
    ''' </summary>
    Friend Sub Auf_UI(aktion As Action)
        If UI_Thread Is Nothing Then
            UI_Thread = New Thread(Sub()
                                       Dim t As New Windows.Forms.Timer With {.Interval = 50, .Enabled = True}
                                       AddHandler t.Tick, AddressOf Meldung_Beantworten
                                       For Each a As Action In Auftraege.GetConsumingEnumerable()
                                           a()
                                       Next
                                   End Sub) With {.IsBackground = True}
            UI_Thread.SetApartmentState(ApartmentState.STA)
            UI_Thread.Start()
        End If
        Dim fehler As Exception = Nothing
        Dim fertig As New ManualResetEventSlim
        Auftraege.Add(Sub()
                          Try
                              Meldungen.Clear()
                              Antwort = DialogResult.Yes
                              Dialog_Abbrechen = False
                              aktion()
                          Catch ex As Exception
                              fehler = ex
                          End Try
                          fertig.Set()
                      End Sub)
        fertig.Wait()
        If fehler IsNot Nothing Then Throw New Exception(fehler.Message, fehler)
    End Sub

    Private Sub Meldung_Beantworten(sender As Object, e As EventArgs)
        For Each f As Form In Application.OpenForms.Cast(Of Form).ToList()
            If f.GetType().Name = "MessageBoxForm" Then
                Meldungen.Add(f.GetType().GetField("msgbox_text", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).GetValue(f).ToString())
                f.DialogResult = Antwort
            ElseIf f.Modal Then
                f.DialogResult = If(Dialog_Abbrechen, DialogResult.Cancel, DialogResult.OK)
            End If
        Next
    End Sub

    ''' <summary>
    ''' Starts the program on a fresh database that holds the shipped rows and str_Sql.
    ''' </summary>
    Friend Function Starten(ParamArray str_Sql() As String) As FormTZ
        If Con.State = ConnectionState.Open Then Con.Close()
        QUABERA.My.MyProject.Forms.FormTZ = Nothing
        ' Each start begins with the program-wide state of a new process.
        For Each fld As Reflection.FieldInfo In GetType(Cls_00_Def).GetFields(Reflection.BindingFlags.Public Or Reflection.BindingFlags.Static)
            fld.SetValue(Nothing, If(fld.FieldType.IsValueType, Activator.CreateInstance(fld.FieldType), Nothing))
        Next
        GetType(Cls_00_Def).TypeInitializer.Invoke(Nothing, Nothing)
        Ordner = Path.Combine(Path.GetTempPath(), "NM-TZ-" & Guid.NewGuid().ToString("N"))
        Directory.CreateDirectory(Path.Combine(Ordner, "TZ_Scans"))
        Directory.CreateDirectory(Path.Combine(Ordner, "Work"))
        File.WriteAllText(Path.Combine(Ordner, "FENDEDOR.ini"), "[KB01]=" & Ordner & vbCrLf)
        Ausfuehren(File.ReadAllText(Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "TZ_DB.sql")) & String.Join(";", str_Sql))
        Environment.CurrentDirectory = Ordner
        Dim f As FormTZ = QUABERA.My.MyProject.Forms.FormTZ
        f.Show()
        Application.DoEvents()
        Return f
    End Function

    ''' <summary>
    ''' A click as the user makes it, also on the labels that serve as buttons.
    ''' </summary>
    Friend Sub Klicken(c As Control)
        GetType(Control).GetMethod("OnClick", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).Invoke(c, {EventArgs.Empty})
    End Sub

    ''' <summary>
    ''' A small JPEG scan in the data folder, e.g. Scan("TZ_Scans", "Meier_Anna_19500310_a.jpg").
    ''' </summary>
    Friend Function Scan(str_Ordner As String, str_Name As String, Optional int_Breite As Integer = 30) As String
        Dim str_Datei As String = Path.Combine(Ordner, str_Ordner, str_Name)
        Using b As New Drawing.Bitmap(int_Breite, 40)
            b.Save(str_Datei, Drawing.Imaging.ImageFormat.Jpeg)
        End Using
        Return str_Datei
    End Function

    Friend Sub Ausfuehren(str_Sql As String)
        Using db As New SqliteConnection("Data Source=" & Path.Combine(Ordner, "TZ_DB.mdb"))
            db.Open()
            Using cmd As New SqliteCommand(str_Sql, db)
                cmd.ExecuteNonQuery()
            End Using
        End Using
    End Sub

    ''' <summary>
    ''' The first value that str_Sql reads from the program's database.
    ''' </summary>
    Friend Function Wert(str_Sql As String) As Object
        Using db As New SqliteConnection("Data Source=" & Path.Combine(Ordner, "TZ_DB.mdb"))
            db.Open()
            Using cmd As New SqliteCommand(str_Sql, db)
                Return cmd.ExecuteScalar()
            End Using
        End Using
    End Function
End Module
