''' <summary>
''' Holds 81 separate public String fields and no behaviour, so callers read and write each field
''' directly by name. The two-digit suffixes use only the digits 0 through 8, with one field for
''' each pairing, which gives nine groups of nine. As a Structure it is copied on assignment and
''' when passed ByVal, so changes made to a copy do not reach the original.
''' </summary>
Public Structure DorririoSudokuGenStruct
    ''' <summary>
    ''' A newly declared instance leaves every field as Nothing, not an empty string, so readers
    ''' must handle Nothing first.
    ''' </summary>
    Public Input00 As String
    Public Input01 As String
    Public Input02 As String
    Public Input03 As String
    Public Input04 As String
    Public Input05 As String
    Public Input06 As String
    Public Input07 As String
    Public Input08 As String
    ''' <summary>
    ''' No suffix contains 9, so after each group of nine the numbering jumps from 08 to 10, and so
    ''' on up to 88.
    ''' </summary>
    Public Input10 As String
    Public Input11 As String
    Public Input12 As String
    Public Input13 As String
    Public Input14 As String
    Public Input15 As String
    Public Input16 As String
    Public Input17 As String
    Public Input18 As String
    Public Input20 As String
    Public Input21 As String
    Public Input22 As String
    Public Input23 As String
    Public Input24 As String
    Public Input25 As String
    Public Input26 As String
    Public Input27 As String
    Public Input28 As String
    Public Input30 As String
    Public Input31 As String
    Public Input32 As String
    Public Input33 As String
    Public Input34 As String
    Public Input35 As String
    Public Input36 As String
    Public Input37 As String
    Public Input38 As String
    Public Input40 As String
    Public Input41 As String
    Public Input42 As String
    Public Input43 As String
    Public Input44 As String
    Public Input45 As String
    Public Input46 As String
    Public Input47 As String
    Public Input48 As String
    Public Input50 As String
    Public Input51 As String
    Public Input52 As String
    Public Input53 As String
    Public Input54 As String
    Public Input55 As String
    Public Input56 As String
    Public Input57 As String
    Public Input58 As String
    Public Input60 As String
    Public Input61 As String
    Public Input62 As String
    Public Input63 As String
    Public Input64 As String
    Public Input65 As String
    Public Input66 As String
    Public Input67 As String
    Public Input68 As String
    Public Input70 As String
    Public Input71 As String
    Public Input72 As String
    Public Input73 As String
    Public Input74 As String
    Public Input75 As String
    Public Input76 As String
    Public Input77 As String
    Public Input78 As String
    Public Input80 As String
    Public Input81 As String
    Public Input82 As String
    Public Input83 As String
    Public Input84 As String
    Public Input85 As String
    Public Input86 As String
    Public Input87 As String
    ''' <summary>
    ''' Nothing limits what any field holds; a value may be empty, several characters long or
    ''' non-numeric.
    ''' </summary>
    Public Input88 As String
End Structure
