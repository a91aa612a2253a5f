''' <summary>
''' Reads and changes the application's base language, kept as the active row of the
''' LingueDisponibili table, whose Lingua value has the form "LCID_cultureName". Each read function
''' opens its own data context and takes the first active row. cambiaLinguaBase moves the active
''' flag to another row and sets the thread's UI culture, while settaLinguaBase applies the stored
''' LCID to the current thread.
''' </summary>
Public Class LocalizationManager

    Public Shared Function leggiNomeLinguaBase() As String

        Dim db As New stickerDBDataContext

        Dim codLingua = (From lng In db.LingueDisponibili Where (lng.Attiva = True) Select lng.NomeLingua).FirstOrDefault

        Return codLingua.ToString

    End Function

    Public Shared Function leggiLCIDLinguaBase() As Integer

        Dim db As New stickerDBDataContext

        Dim codLingua = (From lng In db.LingueDisponibili Where (lng.Attiva = True) Select lng.Lingua).FirstOrDefault

        ' For example, "1040_it-IT" splits into "1040" and "it-IT", and the Integer return
        ' converts the first part to 1040.
        Dim appBase As String() = Split(codLingua.ToString, "_")

        Return appBase(0)

    End Function

    Public Shared Function leggiChiaveLinguaBase() As String

        Dim db As New stickerDBDataContext

        Dim codLingua = (From lng In db.LingueDisponibili Where (lng.Attiva = True) Select lng.Lingua).FirstOrDefault

        Return codLingua.ToString

    End Function


    Public Shared Sub cambiaLinguaBase(LCID As Integer)

        Dim stringaLingua As String = LCID & "_" & New System.Globalization.CultureInfo(LCID).Name

        Dim db As New stickerDBDataContext
        Dim lingueResetta = (From lng In db.LingueDisponibili Where (lng.Attiva = True) Select lng).FirstOrDefault()
        lingueResetta.Attiva = False

        ' The key is rebuilt in the same "LCID_name" form, so it must match a stored Lingua
        ' exactly. Both flag changes are saved together by the single SubmitChanges below.
        Dim linguaSelezionata = (From lng In db.LingueDisponibili Where (lng.Lingua = stringaLingua) Select lng).FirstOrDefault()
        linguaSelezionata.Attiva = True

        db.SubmitChanges()

        ' The culture changes only after the database save has succeeded.
        System.Threading.Thread.CurrentThread.CurrentUICulture = New System.Globalization.CultureInfo(LCID)

    End Sub


    Public Shared Sub settaLinguaBase()

        System.Threading.Thread.CurrentThread.CurrentUICulture = New System.Globalization.CultureInfo(leggiLCIDLinguaBase())

    End Sub

End Class
