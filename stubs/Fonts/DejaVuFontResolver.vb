' Host stand-in: PDFsharp reads font bytes through Windows' GDI, which Mono lacks. This resolver
' hands every family to DejaVu Sans (Debian's fonts-dejavu-core), regular or bold.
Imports PdfSharp.Fonts

Public Class DejaVuFontResolver
    Implements IFontResolver

    Private Const FontFolder As String = "/usr/share/fonts/truetype/dejavu/"

    Public Function ResolveTypeface(familyName As String, isBold As Boolean, isItalic As Boolean) As FontResolverInfo Implements IFontResolver.ResolveTypeface
        Return New FontResolverInfo(If(isBold, "DejaVuSans-Bold", "DejaVuSans"))
    End Function

    Public Function GetFont(faceName As String) As Byte() Implements IFontResolver.GetFont
        Return IO.File.ReadAllBytes(FontFolder & faceName & ".ttf")
    End Function
End Class
