Module globale
    ' Konstanten---------------------------------------------------------
    Public Const zeilenwechsel As String = Chr(13) & Chr(10)

    ' globale Objekte -------------------------------------------------------------------
    Public dt_table As DataTable                     ' table für das Dataset
    ''' <summary>
    ''' Scratch objects shared by the ds_erstell procedures; each call reassigns them, so they only
    ''' hold the most recently built table and column.
    ''' </summary>
    Public ds_spalte As DataColumn                   ' column für das Dataset
    Public dz_zeile As DataRow                       ' Zeile des Datasets

    Public ds_einstellungen As DataSet               ' Finanzplan - Einstellungen
    Public ds_mitteilungen As DataSet                ' Mitteilungen des FinanzPlan
    Public ds_imitteilungen As DataSet               ' Internet - Mitteilungen
    Public ds_Lmitteilungen As DataSet               ' lokale Mitteilungen

    ' globale Variable ------------------------------------------------------------------
    Public programm_pfad As String        ' Pfad zum Programmverzeichnis
    ''' <summary>
    ''' historie appends file names directly, so this must end with a path separator.
    ''' </summary>
    Public daten_pfad As String           ' Pfad zum Datenverzeichnis 
    Public inhalt_pfad As String          ' Pfad zum Inhaltsverzeichnis
    Public sicherung_pfad As String       ' Pfad zum Sicherungsverzeichnis
    Public temp_pfad As String            ' Pfad zum Temporärverzeichnis
    Public video_pfad As String           ' Pfad zum Video - Verzeichnis

    '// Art der gezeigten Statistik
    Public anz_url As String              ' gezeigte Url
    Public anz_art As Int32               ' Art des gezeigten Elements
End Module
