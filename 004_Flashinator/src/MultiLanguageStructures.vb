' Two structures each keep one value per supported language in its own field: a single text, or a
' list of combo box entries.
Option Strict Off
Option Explicit On
Public Module MultiLanguageStructures

    ''' <summary>
    ''' Each field is a String that stays Nothing until assigned.
    ''' </summary>
    Public Structure MultiLanguageString
        Dim En As String
        Dim De As String
        Dim Fr As String
        Dim Sp As String
        Dim Jp As String
        Dim Ru As String
        Dim Cs As String
        Dim Kr As String
        Dim Pg As String
        Dim It As String
        Dim Du As String
        Dim Sw As String
        Dim Nw As String
        Dim Pl As String
    End Structure

    ''' <summary>
    ''' The array fields start as Nothing and must be assigned before their elements are read; the
    ''' two integer arrays sit beside the per-language entry lists.
    ''' </summary>
    Public Structure MultiLanguageComboControlContents
        Dim En() As String
        Dim De() As String
        Dim Fr() As String
        Dim Sp() As String
        Dim Jp() As String
        Dim Ru() As String
        Dim Cs() As String
        Dim Kr() As String
        Dim Pg() As String
        Dim It() As String
        Dim Du() As String
        Dim Sw() As String
        Dim Nw() As String
        Dim Pl() As String
        Dim SYMEDORVals() As Integer
        Dim Valids() As Integer
    End Structure

End Module
