' Stand-in for FarPoint Spread for Windows Forms, written from this project's calls.

''' <summary>How the sheet is operated; only the normal cell-by-cell mode is used.</summary>
Public Enum OperationMode
    Normal
End Enum

''' <summary>Text alignment of a cell; Left is the grid's own.</summary>
Public Enum CellHorizontalAlignment
    Left
    Right
End Enum

''' <summary>
''' Options of SheetView.ClipboardCopy. The project passes CType(5, ...); the copy always puts
''' the selection's text on the clipboard, whatever the value.
''' </summary>
<Flags>
Public Enum ClipboardCopyOptions
    None = 0
End Enum
