Imports System.IO
Imports System.Drawing.Imaging


Public Class Classe_ObjSignatureSyPret

    Public Property NomDuFichier() As String
        Get
            NomDuFichier = vgStrNomDuFichierSignature
        End Get
        Set(ByVal strNomFichier As String)
            vgStrNomDuFichierSignature = strNomFichier
        End Set
    End Property

    Public Property TexteInclus() As String
        Get
            TexteInclus = vgStrTexteInclusSignature
        End Get
        Set(ByVal Value As String)
            vgStrTexteInclusSignature = Value
        End Set
    End Property

    Public ReadOnly Property BitMapSignature() As System.Drawing.Bitmap
        Get
            BitMapSignature = vgObjBitmapSignature
        End Get
    End Property

    Public ReadOnly Property CodeErreur() As Short
        Get
            CodeErreur = vgshCodeErreur
        End Get
    End Property

    Public Sub AcquerirSignature(Optional ByVal strNomFichier As Object = "")

        If strNomFichier = "" Then
            strNomFichier = vgStrNomDuFichierSignature
        End If
        strNomFichier = Trim(strNomFichier)


        If strNomFichier <> "" Then

            vgObjBitmapSignature = Nothing

            vObjSignatureAvecTexte = Nothing

            Dim FrmAcquisition As New FrmAcquisitionSignature

            FrmAcquisition.txtTexteInclus.Text = vgStrTexteInclusSignature
            ' The flag is cleared before the dialog opens, so a value left over from an earlier
            ' acquisition can't trigger a save. Only True after the dialog closes leads to writing
            ' the file.
            vgBoolResultAcquisitionSignature = False
            FrmAcquisition.ShowDialog()
            FrmAcquisition.Dispose()

            If vgBoolResultAcquisitionSignature = True Then
                Try

                    ' The embedded text is written into this copy, so vgObjBitmapSignature keeps
                    ' the acquired image unchanged.
                    vObjSignatureAvecTexte = New System.Drawing.Bitmap(vgObjBitmapSignature)

                    ' With no text, AjouterTexte is skipped, so the length bits in the first 16
                    ' red values are not written.
                    If vgStrTexteInclusSignature <> "" Then
                        AjouterTexte()
                    End If

                    Dim lObjStreamEcriture As New IO.MemoryStream
                    Dim lbytTabEcriture As Byte()
                    vObjSignatureAvecTexte.Save(lObjStreamEcriture, ImageFormat.Png)
                    lbytTabEcriture = lObjStreamEcriture.ToArray()

                    Dim lintIndice As Integer
                    Dim lbytTabCrypte(UBound(lbytTabEcriture)) As Byte
                    ' Every PNG byte is XORed with 5. LireFichierSignature applies the same XOR,
                    ' which restores the original bytes because XOR with the same value undoes
                    ' itself.
                    For lintIndice = LBound(lbytTabEcriture) To UBound(lbytTabEcriture)
                        lbytTabCrypte(lintIndice) = lbytTabEcriture(lintIndice) Xor 5
                    Next lintIndice

                    File.WriteAllBytes(strNomFichier, lbytTabCrypte)

                    vgshCodeErreur = 0

                Catch ex As Exception
                    vgshCodeErreur = -4
                    Obj_Res_SYP.Message(3, " : " & ex.Message)
                End Try

            Else
                vgshCodeErreur = 2
            End If
        Else
            vgshCodeErreur = -3
        End If

    End Sub


    ''' <summary>
    ''' Reverses AcquerirSignature. It un-XORs the file, loads the PNG, recovers the embedded text
    ''' into TexteInclus and then masks the carrier pixels. It returns True on success. On failure
    ''' it returns False and sets CodeErreur to -1 when the file does not exist or -2 for any read
    ''' or decode error.
    ''' </summary>
    Public Function LireFichierSignature(Optional ByVal strNomFichier As Object = "") As Boolean

        If strNomFichier = "" Then
            strNomFichier = vgStrNomDuFichierSignature
        End If
        strNomFichier = Trim(strNomFichier)


        If IO.File.Exists(strNomFichier) Then

            Try

                Dim lintIndice As Integer

                Dim lObjFileInformation As FileInfo = New FileInfo(strNomFichier)
                Dim lintTailleFichier As Integer = lObjFileInformation.Length()
                Dim lObjFileStream As FileStream = New FileStream(strNomFichier, FileMode.Open, FileAccess.Read)
                Dim lObjBinaryReader As BinaryReader = New BinaryReader(lObjFileStream)
                Dim lbytLecture As Byte() = lObjBinaryReader.ReadBytes(lintTailleFichier)
                lObjFileStream.Close()
                lObjBinaryReader.Dispose()

                Dim lbytDecrypte(lintTailleFichier) As Byte
                For lintIndice = LBound(lbytLecture) To UBound(lbytLecture)
                    lbytDecrypte(lintIndice) = lbytLecture(lintIndice) Xor 5
                Next lintIndice

                Using lObjStreamLecture As New System.IO.MemoryStream(lbytDecrypte)
                    Using lObjImageLecture As System.Drawing.Image = System.Drawing.Image.FromStream(lObjStreamLecture)
                        vgObjBitmapSignature = New Bitmap(lObjImageLecture)
                    End Using
                End Using

                ' RecupererTexte must run before the masking loop below, because that loop
                ' overwrites the pixels holding the text and uses the recovered length.
                RecupererTexte()

                ' Covers the 16 length pixels plus 8 pixels per character. For example, "AB" on a
                ' 100-pixel-wide image gives 32 pixels, all on row 0.
                Dim lintNombreDePointSansTexte As Integer = 16 + (8 * vgStrTexteInclusSignature.Length)
                Dim lintXvGrille As Integer = 0
                Dim lintYvGrille As Integer = 0

                ' Walks the pixels in the same row-by-row order used for embedding. Each pixel is
                ' replaced by the one directly below it, which needs an image at least two rows
                ' tall.
                For lintIndice = 0 To (lintNombreDePointSansTexte - 1)
                    vgObjBitmapSignature.SetPixel(lintXvGrille, lintYvGrille, vgObjBitmapSignature.GetPixel(lintXvGrille, lintYvGrille + 1))
                    If lintXvGrille = (vgObjBitmapSignature.Width() - 1) Then
                        lintXvGrille = 0
                        lintYvGrille = lintYvGrille + 1
                    Else
                        lintXvGrille = lintXvGrille + 1
                    End If
                Next lintIndice


                LireFichierSignature = True

            Catch
                vgshCodeErreur = -2
                LireFichierSignature = False
            End Try

        Else
            vgshCodeErreur = -1
            LireFichierSignature = False
        End If

    End Function


    ''' <summary>
    ''' Hides vgStrTexteInclusSignature in the least significant bits of vObjSignatureAvecTexte. The
    ''' length goes into the red bit of pixels 0 to 15 on row 0, most significant bit first. The
    ''' characters go into the blue bits, 8 bits each, starting again at (0,0).
    ''' </summary>
    Private Sub AjouterTexte()

        Dim lintValeurLong As Integer
        Dim i, j, X, y As Integer
        Dim lintTabPChar(7) As Integer
        Dim lintTabPCharPuissance() As Integer = {128, 64, 32, 16, 8, 4, 2, 1}
        Dim lintTLTaillePChar(15) As Integer
        Dim lintTLTaillePCharPuissance() As Integer = {32768, 16384, 8192, 4096, 2048, 1024, 512, 256, 128, 64, 32, 16, 8, 4, 2, 1}
        Dim lobjColorVGrille As Color
        Dim intTailleChaine As Integer


        intTailleChaine = vgStrTexteInclusSignature.Length

        'affecte la longuer de la chaine sur les 16 premier bits du bitmap
        For i = 0 To 15
            ' Extracts bit i of the length, most significant bit first. For example, a length of 5
            ' gives 1 at i=13 (5 And 4 = 4, then 4 >> 2 = 1) and 1 at i=15.
            lintTLTaillePChar(i) = (intTailleChaine And lintTLTaillePCharPuissance(i)) >> (15 - i)

            lobjColorVGrille = vObjSignatureAvecTexte.GetPixel(i, 0)
            lintValeurLong = lobjColorVGrille.R Or &H1
            ' The low bit is first forced to 1, then ANDed with &HFE or &HFF depending on the bit.
            ' For example, with R=200: 200 Or 1 = 201, then 201 And 254 = 200 for bit 0, or 201
            ' And 255 = 201 for bit 1.
            lobjColorVGrille = System.Drawing.Color.FromArgb(lintValeurLong And (&HFE + lintTLTaillePChar(i)), lobjColorVGrille.G, lobjColorVGrille.B)
            vObjSignatureAvecTexte.SetPixel(i, 0, lobjColorVGrille)

        Next i


        X = 0
        y = 0

        For i = 0 To (intTailleChaine - 1)

            'obtenir La donnée du caractere code ascii
            For j = 0 To 7
                ' Only the low 8 bits of the character code are stored, taken from most
                ' significant to least significant through the mask table.
                lintTabPChar(j) = (Asc(vgStrTexteInclusSignature.Chars(i)) And lintTabPCharPuissance(j)) >> (7 - j)

                lobjColorVGrille = vObjSignatureAvecTexte.GetPixel(X, y)
                lintValeurLong = lobjColorVGrille.B Or &H1
                lobjColorVGrille = System.Drawing.Color.FromArgb(lobjColorVGrille.R, lobjColorVGrille.G, lintValeurLong And (&HFE + lintTabPChar(j)))
                vObjSignatureAvecTexte.SetPixel(X, y, lobjColorVGrille)


                ' Wraps to the next row at the right edge, matching the traversal in
                ' RecupererTexte.
                If X = (vObjSignatureAvecTexte.Width() - 1) Then
                    X = 0
                    y = y + 1
                Else
                    X = X + 1
                End If

            Next j


        Next i

    End Sub

    ''' <summary>
    ''' Rebuilds the text from vgObjBitmapSignature using the same pixel layout as AjouterTexte. Any
    ''' exception, such as a decoded length that runs past the image, sets CodeErreur to 1. In that
    ''' case the characters decoded so far stay in TexteInclus.
    ''' </summary>
    Private Sub RecupererTexte()

        Dim lintIndice1, lintXvGrille, lintLargeur, lintYvGrille As Integer
        Dim lintCodeAscii As Integer
        Dim lintTabPChar(7) As Integer
        Dim lintTLTaillePChar(15) As Integer
        Dim lobjColorVGrille As Color

        vgStrTexteInclusSignature = ""

        Try

            Dim intTailleChaine As Integer = 0
            Dim j As Integer

            'récup la longeur de la chaine qui est dans les 16 premier bit du bt 
            For lintIndice1 = 0 To 15
                lobjColorVGrille = vgObjBitmapSignature.GetPixel(lintIndice1, 0)
                lintTLTaillePChar(lintIndice1) = (lobjColorVGrille.R And &H1)
                ' Places each red low bit at position 15-i. For example, the bit sequence
                ' 0000000000000101 gives a length of 5.
                intTailleChaine = intTailleChaine + ((&HFFFF And lintTLTaillePChar(lintIndice1)) << (15 - lintIndice1))
            Next lintIndice1

            lintXvGrille = 0
            lintYvGrille = 0
            lintLargeur = vgObjBitmapSignature.Width()

            For lintIndice1 = 0 To (intTailleChaine - 1)

                lintCodeAscii = 0

                'obtenir La donnée du caractere code ascii
                For j = 0 To 7
                    lobjColorVGrille = vgObjBitmapSignature.GetPixel(lintXvGrille, lintYvGrille)
                    lintTabPChar(j) = (lobjColorVGrille.B And &H1)
                    lintCodeAscii = lintCodeAscii + ((&HFF And lintTabPChar(j)) << (7 - j))

                    If lintXvGrille = (lintLargeur - 1) Then
                        lintXvGrille = 0
                        lintYvGrille = lintYvGrille + 1
                    Else
                        lintXvGrille = lintXvGrille + 1
                    End If
                Next j

                ' Each 8-bit value is turned back into a character with Chr and appended in order.
                vgStrTexteInclusSignature &= Chr(lintCodeAscii)

            Next lintIndice1

        Catch
            vgshCodeErreur = 1
        End Try

    End Sub


    ''' <summary>
    ''' Starts with an empty file name and text and no bitmap. With these values, AcquerirSignature
    ''' reports -3 until a file name is supplied.
    ''' </summary>
    Sub New()

        vgStrNomDuFichierSignature = ""
        vgStrTexteInclusSignature = ""
        vgObjBitmapSignature = Nothing

    End Sub

End Class
