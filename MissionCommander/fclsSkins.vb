' Reads the texture numbers of one object's first LOD from KoreaObj.lod and shows one set of them
' as number labels and DDS thumbnails. GetTextureList loads the whole file, uses fclsMain.HDRTable
' to find the LOD's block, and stores the texture numbers found at the end of that block in
' textNr. SkinList copies the set chosen in numSelSet into Skins, and FillLabels draws from Skins.
' On load the order is GetTextureList, SkinList, ClearLabels, FillLabels. Changing the set reruns
' the last three on the cached textNr. ParentNr and TextSets are public and must be set before the
' form loads.
Imports System.IO
Namespace MissionCommander
Public Class fclsSkins

    ''' <summary>
    ''' Ten Int32 fields, read in declared order from consecutive 4-byte positions. Only nText is
    ''' used after reading.
    ''' </summary>
    Public Structure ROOT
        Dim vPtr As Integer
        Dim nV As Integer
        Dim Unk As Integer
        Dim uPtr As Integer
        Dim nPtr As Integer
        Dim nNorm As Integer
        Dim pChild As Integer
        Dim tPtr As Integer
        Dim nText As Integer
        Dim Slot As Integer
    End Structure


    ''' <summary>
    ''' Every texture number of the LOD, in file order. It is filled once by GetTextureList and only
    ''' read afterwards.
    ''' </summary>
    Dim textNr(0) As Integer
    Dim nText As Integer
    Dim TexPerModel As Integer
    Dim SelSet As Integer
    Public ParentNr As Integer
    ''' <summary>
    ''' Texture numbers of the selected set. Slots 0 to 19 feed the twenty label and picture pairs,
    ''' and zero marks an empty slot.
    ''' </summary>
    Dim Skins(20) As Integer
    Public TextSets As Integer

    ''' <summary>
    ''' TexPerModel and textNr must exist before SkinList runs, so GetTextureList has to come first.
    ''' </summary>
    Private Sub fclsSkins_Load(sender As System.Object, e As System.EventArgs) Handles MyBase.Load
        GetTextureList()
        SkinList()
        ClearLabels()
        FillLabels()
        numSelSet.Maximum = TextSets
    End Sub

    Private Sub GetTextureList()
        Dim HeaderStr As String
        Dim ObjName As String
        Dim ROOT As ROOT
        Dim ROOTNr As Integer
        ObjName = fclsMain.objectdir & "KoreaObj.lod"
        Dim LodNr As Integer
        Dim filesize As Integer
        Dim fileoffset As Integer
        Dim endindex As Long
        Dim values(-1) As Integer

        'Read the object file
        Dim File As FileStream
        Dim value() As Byte
        Dim position As Integer
        Dim nValues As Integer
        Dim numread As Integer
        Dim headeroffset As Integer
        Dim FileTotal As Long
        Dim numbytes As Integer

        ReDim value(0)
        ObjName = fclsMain.objectdir & "KoreaObj.lod"
        position = 0
        ' The first LOD entry of the parent gives the LOD index. That entry's offset and size then
        ' locate its block inside the file.
        LodNr = fclsMain.HDRTable.Parents(ParentNr).Lods(0).Nr
        fileoffset = fclsMain.HDRTable.Lods(LodNr).fileoffset
        filesize = fclsMain.HDRTable.Lods(LodNr).filesize
        If IO.File.Exists(ObjName) = True Then
            File = New IO.FileStream(ObjName, IO.FileMode.Open, IO.FileAccess.Read)
            FileTotal = File.Length
            endindex = fileoffset + filesize

            ' The whole file is read into memory, so every later position is an absolute byte
            ' offset into value. BitConverter uses the platform's byte order.
            ReDim Preserve value(File.Length - 1)
            File.Read(value, 0, File.Length)
            File.Close()
            File.Dispose()

            ' The block starts with a count followed by that many Int32 values. For a count of 3,
            ' position ends at fileoffset + 16.
            position = fileoffset
            nValues = BitConverter.ToInt32(value, position)
            position = position + 4
            ReDim Preserve values(nValues - 1)
            For ObjectCount = 0 To nValues - 1
                values(ObjectCount) = BitConverter.ToInt32(value, position)
                position = position + 4
            Next ObjectCount
        End If

        Dim ObjectType As Integer
        ' Each record after the value list starts with a type word and a second word that is
        ' skipped. Types 0 and 1 read nothing more, so the next type is read straight after them.
        ' The first type 2 record fills ROOT and ends the scan. If none is found, ROOT stays zero
        ' and so does nText.
        For ObjectCount = 0 To values.Length - 1
            ObjectType = BitConverter.ToInt32(value, position)
            position = position + 4
            position = position + 4
            Select Case ObjectType
                Case 0
                Case 1
                Case 2
                    ROOT.vPtr = BitConverter.ToInt32(value, position)
                    position = position + 4
                    ROOT.nV = BitConverter.ToInt32(value, position)
                    position = position + 4
                    ROOT.Unk = BitConverter.ToInt32(value, position)
                    position = position + 4
                    ROOT.uPtr = BitConverter.ToInt32(value, position)
                    position = position + 4
                    ROOT.nPtr = BitConverter.ToInt32(value, position)
                    position = position + 4
                    ROOT.nNorm = BitConverter.ToInt32(value, position)
                    position = position + 4
                    ROOT.pChild = BitConverter.ToInt32(value, position)
                    position = position + 4
                    ROOT.tPtr = BitConverter.ToInt32(value, position)
                    position = position + 4
                    ROOT.nText = BitConverter.ToInt32(value, position)
                    position = position + 4
                    ROOT.Slot = BitConverter.ToInt32(value, position)
                    position = position + 4
                    Exit For
            End Select
        Next ObjectCount
        nText = ROOT.nText
        numbytes = nText * 4
        ' The texture numbers are the last nText Int32s of the block. With fileoffset 1000,
        ' filesize 500 and nText 6, numbytes is 24, so reading runs from 1476 to 1500.
        headeroffset = fileoffset + filesize - numbytes
        ' With nText 0 this gives an empty array, and the loop below does not run.
        ReDim Preserve textNr(nText - 1)
        For texcount = 0 To textNr.Length - 1
            textNr(texcount) = BitConverter.ToInt32(value, headeroffset)
            headeroffset = headeroffset + 4
        Next
        ' VB "\" divides as integers and truncates: 10 \ 4 gives 2, and 14 \ 4 gives 3.
        ' TextSets must be set before Load and be nonzero. Otherwise the division throws.
        TexPerModel = nText \ TextSets
    End Sub
    ''' <summary>
    ''' Shows the DDS texture FileName in Pic, scaled to the box. A missing or unreadable file
    ''' leaves the box empty.
    ''' </summary>
    Private Sub LoadTexture(ByVal FileName As String, ByVal Pic As PictureBox)
        If IO.File.Exists(FileName) = False Then Exit Sub
        Dim bmp As Bitmap = fclsMain.ReadDDS(FileName)
        If bmp Is Nothing Then Exit Sub
        ' The image is copied at the box's size, so the decoded bitmap can be disposed at once.
        Pic.Image = New Bitmap(bmp, Pic.ClientSize)
        bmp.Dispose()
    End Sub
    Private Sub SkinList()
        Dim Cnt As Integer
        Dim TextIndex As Integer

        'clear the buffer
        For Cnt = 0 To 19
            ' Zeroing every slot keeps slots past TexPerModel from showing numbers left over from
            ' the previous set.
            Skins(Cnt) = 0
        Next
        TextIndex = 0
        ' Set numbers start at 1. With TexPerModel 4 and set 3, the start index is 8, so textNr(8)
        ' to textNr(11) go into Skins(0) to Skins(3).
        TextIndex = (numSelSet.Value - 1) * TexPerModel
        For Cnt = 0 To TexPerModel - 1
            Skins(Cnt) = textNr(TextIndex)
            TextIndex = TextIndex + 1
        Next
    End Sub
    ''' <summary>
    ''' FillLabels skips all label writes when TexPerModel is 0, so blanking here is what clears old
    ''' text in that case.
    ''' </summary>
    Private Sub ClearLabels()
        lblText1.Text = ""
        lblText2.Text = ""
        lblText3.Text = ""
        lblText4.Text = ""
        lblText5.Text = ""
        lblText6.Text = ""
        lblText7.Text = ""
        lblText8.Text = ""
        lblText9.Text = ""
        lblText10.Text = ""
        lblText11.Text = ""
        lblText12.Text = ""
        lblText13.Text = ""
        lblText14.Text = ""
        lblText15.Text = ""
        lblText16.Text = ""
        lblText17.Text = ""
        lblText18.Text = ""
        lblText19.Text = ""
        lblText20.Text = ""
    End Sub
    Private Sub FillLabels()
        ' The integers are turned into label text by implicit conversion.
        lblTotText.Text = nText
        lblTexPerSet.Text = TexPerModel
        ' Each slot's picture is the texture file objectdir\KoreaObj\n.dds of its number.
        Dim Pics() As PictureBox = {picText1, picText2, picText3, picText4, picText5, picText6, picText7, picText8, picText9, picText10,
                                    picText11, picText12, picText13, picText14, picText15, picText16, picText17, picText18, picText19, picText120}
        ' Each picture is cleared before loading, so a slot whose number became zero shows
        ' nothing.
        For Cnt As Integer = 0 To 19
            Pics(Cnt).Image = Nothing
            If Skins(Cnt) <> 0 Then LoadTexture(fclsMain.objectdir & "KoreaObj\" & Skins(Cnt) & ".dds", Pics(Cnt))
        Next

        ' The pictures have already been handled above. Only the labels depend on this check, and
        ' they stay as ClearLabels left them.
        If TexPerModel = 0 Then
            Exit Sub
        End If
        ' A zero number means no texture, so the label is left blank instead of showing 0.
        If Skins(0) <> 0 Then
            lblText1.Text = Skins(0)
        Else
            lblText1.Text = ""
        End If
        If Skins(1) <> 0 Then
            lblText2.Text = Skins(1)
        Else
            lblText2.Text = ""
        End If
        If Skins(2) <> 0 Then
            lblText3.Text = Skins(2)
        Else
            lblText3.Text = ""
        End If
        If Skins(3) <> 0 Then
            lblText4.Text = Skins(3)
        Else
            lblText4.Text = ""
        End If
        If Skins(4) <> 0 Then
            lblText5.Text = Skins(4)
        Else
            lblText5.Text = ""
        End If
        If Skins(5) <> 0 Then
            lblText6.Text = Skins(5)
        Else
            lblText6.Text = ""
        End If
        If Skins(6) <> 0 Then
            lblText7.Text = Skins(6)
        Else
            lblText7.Text = ""
        End If
        If Skins(7) <> 0 Then
            lblText8.Text = Skins(7)
        Else
            lblText8.Text = ""
        End If
        If Skins(8) <> 0 Then
            lblText9.Text = Skins(8)
        Else
            lblText9.Text = ""
        End If
        If Skins(9) <> 0 Then
            lblText10.Text = Skins(9)
        Else
            lblText10.Text = ""
        End If
        If Skins(10) <> 0 Then
            lblText11.Text = Skins(10)
        Else
            lblText11.Text = ""
        End If
        If Skins(11) <> 0 Then
            lblText12.Text = Skins(11)
        Else
            lblText12.Text = ""
        End If
        If Skins(12) <> 0 Then
            lblText13.Text = Skins(12)
        Else
            lblText13.Text = ""
        End If
        If Skins(13) <> 0 Then
            lblText14.Text = Skins(13)
        Else
            lblText14.Text = ""
        End If
        If Skins(14) <> 0 Then
            lblText15.Text = Skins(14)
        Else
            lblText15.Text = ""
        End If
        If Skins(15) <> 0 Then
            lblText16.Text = Skins(15)
        Else
            lblText16.Text = ""
        End If
        If Skins(16) <> 0 Then
            lblText17.Text = Skins(16)
        Else
            lblText17.Text = ""
        End If
        If Skins(17) <> 0 Then
            lblText18.Text = Skins(17)
        Else
            lblText18.Text = ""
        End If
        If Skins(18) <> 0 Then
            lblText19.Text = Skins(18)
        Else
            lblText19.Text = ""
        End If
        If Skins(19) <> 0 Then
            lblText20.Text = Skins(19)
        Else
            lblText20.Text = ""
        End If
    End Sub
    ''' <summary>
    ''' The cached textNr is reused here, so the file is not read again when the set changes.
    ''' </summary>
    Private Sub numSelSet_ValueChanged(sender As System.Object, e As System.EventArgs) Handles numSelSet.ValueChanged
        SkinList()
        ClearLabels()
        FillLabels()
    End Sub
End Class
End Namespace
