Imports System.Data.OleDb
Friend Module variabili

    Public dirdeskop As String
    Public imponi As String
    ''' <summary>
    ''' Holds indexes 0 to 24.
    ''' </summary>
    Public las(24) As String    'array contenente i dati della fattura
    Public cassax As Decimal   ' Definisci qui il valore percentuale della cassa
    Public rite As Decimal  'ritenuta d acconto
    Public ivan As Decimal
    ''' <summary>
    ''' Added to the amount due in both the PDF and text outputs.
    ''' </summary>
    Public spesa As Decimal   ' spese esenti da iva
    Public IMPUS As Decimal   ' imponibile unico

End Module
