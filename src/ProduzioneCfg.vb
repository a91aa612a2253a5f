' The production-row field list the import managers and production forms read. The file that
' My.Settings.ProduzioneConfig names holds one <Campo/> per field, in the order that numbers the ProdRiga columns R001, R002, ...

''' <summary>
''' Reads the field list of a production row:
''' &lt;ProduzioneConfig&gt;&lt;Campo nome="ChiaveArticolo" sKey="ChiaveArticolo" da="0" lunghezza="20" .../&gt;...
''' Attributes: nome (label, saved as the ProdRiga translation), sKey (ProdRiga property), da (0-based
''' start in a fixed-width line), lunghezza, lunghezzaScrivi (width on export), indice (token index in
''' a delimited line, optional), valore (source property for database imports), sDefault.
''' </summary>
Public Class ProduzioneCfg

    ''' <summary>Name the key field must carry; the importers number every other field R001...</summary>
    Public Const NOME_CHIAVE_ARTICOLO As String = "ChiaveArticolo"

    Public Class Campo
        Public nome As String = ""
        Public sKey As String = ""
        Public da As Integer = -1
        Public lunghezza As Integer
        Public lunghezzaScrivi As Integer
        Public indice As Integer?
        Public valore As String = ""
        Public sDefault As String = ""
    End Class

    ''' <summary>
    ''' Loads the fields in file order. A field without sKey gets the ProdRiga property its position
    ''' gives it (the key field ChiaveArticolo, the others R001, R002, ... skipping the key), which
    ''' is the numbering every importer uses.
    ''' </summary>
    Public Function caricaParametri(ByVal path As String) As List(Of Campo)
        Dim lista As New List(Of Campo)
        Dim doc As XDocument = XDocument.Load(path)
        Dim progressivo As Integer = 0
        For Each el As XElement In doc.Root.Elements("Campo")
            Dim c As New Campo
            c.nome = If(CStr(el.Attribute("nome")), "")
            c.da = If(CType(el.Attribute("da"), Integer?), -1)
            c.lunghezza = If(CType(el.Attribute("lunghezza"), Integer?), 0)
            c.lunghezzaScrivi = If(CType(el.Attribute("lunghezzaScrivi"), Integer?), c.lunghezza)
            c.indice = CType(el.Attribute("indice"), Integer?)
            c.valore = If(CStr(el.Attribute("valore")), "")
            c.sDefault = If(CStr(el.Attribute("sDefault")), "")
            If Not isChiaveArticolo(c) Then progressivo += 1
            c.sKey = If(CStr(el.Attribute("sKey")), If(isChiaveArticolo(c), NOME_CHIAVE_ARTICOLO, "R" & progressivo.ToString("000")))
            lista.Add(c)
        Next
        Return lista
    End Function

    ''' <summary>The article key field: the one named ChiaveArticolo.</summary>
    Public Shared Function isChiaveArticolo(ByVal c As Campo) As Boolean
        Return c IsNot Nothing AndAlso c.nome = NOME_CHIAVE_ARTICOLO
    End Function

    ''' <summary>The row quantity: the field named as CFGManager.lblQuantitaRiga ("Quantita").</summary>
    Public Shared Function isQuantita(ByVal c As Campo) As Boolean
        Return c IsNot Nothing AndAlso stessoNome(c.nome, Manager.CFGManager.lblQuantitaRiga)
    End Function

    ''' <summary>
    ''' A header field, one value for the whole production: year, week, date or plant (the fields named
    ''' as CFGManager.lblAnno, lblSettimana, lblData, lblStabilimento).
    ''' </summary>
    Public Shared Function isCampoTestata(ByVal c As Campo) As Boolean
        Return c IsNot Nothing AndAlso _
            (stessoNome(c.nome, Manager.CFGManager.lblAnno) OrElse _
             stessoNome(c.nome, Manager.CFGManager.lblSettimana) OrElse _
             stessoNome(c.nome, Manager.CFGManager.lblData) OrElse _
             stessoNome(c.nome, Manager.CFGManager.lblStabilimento))
    End Function

    Private Shared Function stessoNome(ByVal nome As String, ByVal etichetta As String) As Boolean
        Return Not String.IsNullOrEmpty(etichetta) AndAlso String.Equals(nome, etichetta, StringComparison.OrdinalIgnoreCase)
    End Function
End Class
