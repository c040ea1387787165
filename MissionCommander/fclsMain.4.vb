' Rebuilds a campaign archive from the in-memory tables and writes it to SaveFile. SaveTE reads
' the whole archive named by OrigFileName and walks its directory of at most 12 embedded parts.
' For each part it either copies the old bytes (.te, .wth) or regenerates them through
' CampCMImage, SaveUni and Lzss.Codec.Compress. It then lays the parts out again in
' EmbeddedFileInfoTabel order, updating each entry's offset, size and name, and appends a new
' directory. The layout is an Int32 directory offset, then the payloads, then an Int32 part count
' followed by records of a length-prefixed name, UInt32 offset and UInt32 size.
Imports System.IO
Imports MissionCommander.MainLib.Win32

Namespace MissionCommander
Partial Public Class fclsMain
    Inherits Form

	Sub SaveTE()

		' Answering No to the prompt does not cancel; the archive save continues with the
		' ObjStrings unsaved.
		If NeedToSave Then
			Dim resp = MessageBox.Show("You have changed the ObjStrings, but did not save it yet!!!" + vbNewLine +
										   "Do you want to save the strings first?", "Caution",
										   MessageBoxButtons.YesNo, MessageBoxIcon.Question)
			If resp = Windows.Forms.DialogResult.Yes Then
				SaveObjStrings()
			End If
		End If

		' The wait cursor is reset on the success path, in the Catch block and at the end, all
		' inside the OrigFileName check.
		Cursor = Cursors.WaitCursor

		' This sets the form's FileName, which later becomes the output path; the FileName
		' declared inside the directory loop shadows it only within that loop.
		FileName = SaveFile

		' In conversion mode the previous file is first copied to SaveFile if that does not exist
		' yet. With no original name set, SaveFile itself becomes the archive that is read.
		If ConversionMode Then
			If Not File.Exists(SaveFile) Then
				File.Copy(prevFileName, SaveFile)
			End If

			If OrigFileName = "" Then OrigFileName = SaveFile
		End If

        ' When OrigFileName does not exist, nothing is read or written.
        If IO.File.Exists(OrigFileName) Then
            Dim origInfo As New FileInfo(OrigFileName)
            ' The buffer holds the entire old archive, so every offset read from its directory
            ' indexes straight into TeBuf.
            Dim TeBuf(0 To CInt(origInfo.Length - 1)) As Byte
            Using fs As New FileStream(OrigFileName, FileMode.Open, FileAccess.Read)
                fs.Seek(0, SeekOrigin.Begin)
                fs.Read(TeBuf, 0, TeBuf.Length)
                fs.Close()
            End Using

            ' The first four bytes hold the directory's offset. The directory begins with an Int32
            ' part count, which is capped at 12 records.
            Dim fPos As Integer = BitConverter.ToInt32(TeBuf, 0)
            Dim FileCount As Integer = BitConverter.ToInt32(TeBuf, fPos)
            FileCount = Math.Min(FileCount, 12)
            fPos += 4

            Dim fil0(0 To 3) As Byte
            ' Each part buffer starts as a zero-length array. A table entry whose part is not in
            ' the old archive is still written later, with size 0.
            Dim fil1 As Byte()
            ReDim fil1(-1)
            Dim fil2 As Byte()
            ReDim fil2(-1)
            Dim fil2a As Byte()
            ReDim fil2a(-1)
            Dim fil2t As Byte()
            ReDim fil2t(-1)
            Dim fil3 As Byte()
            ReDim fil3(-1)
            Dim fil3a As Byte()
            ReDim fil3a(-1)
            Dim fil4 As Byte()
            ReDim fil4(-1)
            Dim fil5 As Byte()
            ReDim fil5(-1)
            Dim fil6 As Byte()
            ReDim fil6(-1)
            Dim fil6a As Byte()
            ReDim fil6a(-1)
            Dim fil7 As Byte()
            ReDim fil7(-1)
            Dim fil8 As Byte()
            ReDim fil8(-1)
            Dim fil9 As Byte()
            ReDim fil9(-1)
            Dim fil10 As Byte()
            ReDim fil10(-1)
            Dim fil10a As Byte()
            ReDim fil10a(-1)
            Dim fil11 As Byte()
            ReDim fil11(-1)
            Dim fil12 As Byte()
            ReDim fil12(-1)
            Dim fil13 As Byte()
            ReDim fil13(-1)


            ' fil0a collects the output payloads after a 4-byte slot reserved for the directory
            ' offset. fil0 collects the directory after its own 4-byte count.
            Dim fil0a As Byte()
            ReDim fil0a(3)

            Dim CampCMImage As New BMSUtils.CreateByteArray
            ' Later checkboxes override earlier ones, so if 73 and 103 are both checked, 103 is
            ' used.
            Dim fVer = intFileVer
            If chbSave73.Checked Then
                fVer = 73
            End If

            If chbSave100.Checked Then
                fVer = 100
            End If

			If chbSave103.Checked Then
				fVer = 103
			End If

			' A .pol part is appended later only when PoliticalTable has data and the old archive
			' had no .pol part.
			Dim SaveOld As Boolean = True
			If PoliticalTable.Length = 0 Then SaveOld = False

			Dim Is104 As Boolean = False
			Dim DPathPoint As Integer
			For iFil As Integer = 0 To FileCount - 1

				' Only the start of each record is bounds-checked; a record cut off by the end of
				' the buffer makes the BitConverter or Encoding calls throw.
				If fPos >= TeBuf.Length Then Exit For
				' Record layout: one length byte, that many name bytes, a UInt32 payload offset
				' and a UInt32 payload size. For example, the name "a.te" takes 1+4+4+4 = 13
				' bytes.
				Dim FileNameLen As Byte = TeBuf(fPos)
				fPos += 1
				Dim FileName As String = System.Text.Encoding.Default.GetString(TeBuf, fPos, FileNameLen)
				fPos += FileNameLen
				Dim FilePos As UInt32 = BitConverter.ToUInt32(TeBuf, fPos)
				fPos += 4
				Dim FileSize As UInt32 = BitConverter.ToUInt32(TeBuf, fPos)
				fPos += 4

				' FileInfo rejects an empty path, so a placeholder is used. Its empty extension
				' matches no branch, and the record contributes nothing.
				If FileName.Length = 0 Then FileName = "Error"
				Dim fnInfo As New FileInfo(FileName)

				' Extensions are compared upper-cased here, so reading is case-insensitive. The
				' write loop below matches lowercase Ext values exactly.
				If fnInfo.Extension.ToUpperInvariant = ".TE" Then
					Dim Pos As Integer = CInt(FilePos)

					Array.Resize(fil1, CInt(FileSize))
					Array.Copy(TeBuf, Pos, fil1, 0, FileSize)

				ElseIf fnInfo.Extension.ToUpperInvariant = ".CMP" Then
					Dim Pos As Integer = CInt(FilePos)
					' The old compressed-size and uncompressed-size header values and the old data
					' read here are replaced by the regenerated part below.
					Dim packSize As Integer = BitConverter.ToInt32(TeBuf, Pos)
					Pos += 4
					Dim unPackSize As Integer = BitConverter.ToInt32(TeBuf, Pos)
					Pos += 4
					Array.Resize(fil2, packSize)
					Array.Copy(TeBuf, Pos, fil2, 0, packSize)

					'*****************************
					Dim uData As Byte() = CampCMImage.Cmp(CampaignTable, TeamBasicInfoTable, fVer)
					' The new part is compressed size (4 bytes), uncompressed size (4 bytes), then
					' data. For example, 5000 bytes compressed to 1200 gives a 1208-byte fil2a.
					unPackSize = uData.Length
					fil2 = Lzss.Codec.Compress(uData)
					packSize = fil2.Length
					' These declarations are reassigned to the 4-byte arrays from GetBytes; only
					' four bytes are copied from each.
					Dim packSizeByte(4) As Byte, unpackSizeByte(4) As Byte
					packSizeByte = BitConverter.GetBytes(packSize)
					unpackSizeByte = BitConverter.GetBytes(unPackSize)

					Array.Resize(fil2a, packSize + 8)
					Array.Copy(packSizeByte, 0, fil2a, 0, 4)
					Array.Copy(unpackSizeByte, 0, fil2a, 4, 4)
					Array.Copy(fil2, 0, fil2a, 8, packSize)
					'*****************************

				ElseIf fnInfo.Extension.ToUpperInvariant = ".OBJ" Then
					Dim Pos As Integer = CInt(FilePos)
					Dim objCount As Int16 = BitConverter.ToInt16(TeBuf, Pos)
					Pos += 2
					Dim packsize As Integer = BitConverter.ToInt32(TeBuf, Pos)
					Pos += 4
					Dim unPacksize As Integer = BitConverter.ToInt32(TeBuf, Pos)
					Pos += 4

					'*****************************
					Dim startpos = 0
					Dim startlength = 0
					Dim oData As Byte()
					Dim uData As Byte() = {}

					Dim id = 0
					' Each objective's serialized bytes are appended in table order, so uData is
					' their concatenation.
					For i = 0 To ObjectiveTable.Length - 1
						startpos = uData.Length
						oData = CampCMImage.Objectives(ObjectiveTable(i), fVer, id)
						Array.Resize(uData, startpos + oData.Length)
						Array.Copy(oData, 0, uData, startlength, oData.Length)
                        startlength = uData.Length
                    Next

                    unPacksize = uData.Length
                    fil3 = Lzss.Codec.Compress(uData)
                    packsize = fil3.Length
                    Dim specByte(2) As Byte, packSizeByte(4) As Byte, unpackSizeByte(4) As Byte
                    packSizeByte = BitConverter.GetBytes(packsize)
                    unpackSizeByte = BitConverter.GetBytes(unPacksize)
                    ' GetBytes returns four bytes for the Integer count, but only the first two
                    ' are copied into the 2-byte count field.
                    specByte = BitConverter.GetBytes(ObjectiveTable.Length)
                    ' Objective part layout: count (2 bytes), uncompressed size (4 bytes),
                    ' compressed size (4 bytes), then compressed data, for a 10-byte header.
                    Array.Resize(fil3a, packsize + 10)
                    Array.Copy(specByte, 0, fil3a, 0, 2)
                    Array.Copy(unpackSizeByte, 0, fil3a, 2, 4)
                    Array.Copy(packSizeByte, 0, fil3a, 6, 4)
                    Array.Copy(fil3, 0, fil3a, 10, packsize)
                    '*****************************

                ElseIf fnInfo.Extension.ToUpperInvariant = ".OBD" Then
                    Dim Pos As Integer = CInt(FilePos)

                    Dim fSizeExp As Integer = BitConverter.ToInt32(TeBuf, Pos)
                    Pos += 4
                    Dim fVerExp As Int16 = BitConverter.ToInt16(TeBuf, Pos)
                    Pos += 2
                    Dim tExpSize As Integer = BitConverter.ToInt32(TeBuf, Pos)
                    Pos += 4


                    ' The old part, including its 10-byte header, is copied first. Both branches
                    ' below replace it.
                    Array.Resize(fil4, fSizeExp + 10)
                    Array.Copy(TeBuf, FilePos, fil4, 0, fSizeExp + 10)

                    '*****************************
                    Dim startpos = 0
                    Dim startlength = 0
                    Dim oData As Byte()
                    Dim uData As Byte() = {}

                    For i = 0 To ObjectiveDeltaTable.Length - 1
                        startpos = uData.Length
                        oData = CampCMImage.ObjDeltas(ObjectiveDeltaTable(i), fVer)
                        Array.Resize(uData, startpos + oData.Length)
                        Array.Copy(oData, 0, uData, startlength, oData.Length)
                        startlength = uData.Length
                    Next

                    tExpSize = uData.Length
                    fil5 = Lzss.Codec.Compress(uData)
                    fSizeExp = fil5.Length

                    Dim id As Integer = GetEmbNr(".obd")
                    Dim origsize As Integer = CInt(EmbeddedFileInfoTabel(id).FileSizeBytes)

                    ' With no objective deltas, the part is a 10-byte header whose first byte is 6
                    ' and the rest zero, with no compressed data.
                    If ObjectiveDeltaTable.Length = 0 Then
                        Array.Resize(fil4, 10)
                        fil4(0) = 6
                        For i = 1 To 9
                            fil4(i) = 0
                        Next

                    Else

                        ' Non-empty layout: compressed size (4 bytes), delta count (first 2 bytes
                        ' of GetBytes), uncompressed size (4 bytes), then the compressed data.
                        Dim fSizeExpByte(4) As Byte, totSizeByte(4) As Byte, specByte(2) As Byte
                        fSizeExpByte = BitConverter.GetBytes(fSizeExp)
                        totSizeByte = BitConverter.GetBytes(tExpSize)
                        specByte = BitConverter.GetBytes(ObjectiveDeltaTable.Length)
                        Array.Resize(fil4, fSizeExp + 10)
                        Array.Copy(fSizeExpByte, 0, fil4, 0, 4)
                        Array.Copy(specByte, 0, fil4, 4, 2)
                        Array.Copy(totSizeByte, 0, fil4, 6, 4)
                        Array.Copy(fil5, 0, fil4, 10, fSizeExp)
                    End If

                ElseIf fnInfo.Extension.ToUpperInvariant = ".UNI" Then

                    Dim Pos As Integer = CInt(FilePos)

                    Dim fSizeUni As Integer = BitConverter.ToInt32(TeBuf, Pos)
                    Pos += 4
                    Dim fVerUni As Int16 = BitConverter.ToInt16(TeBuf, Pos)
                    Pos += 2
                    Dim tUniSize As Integer = BitConverter.ToInt32(TeBuf, Pos)
                    Pos += 4


                    ' The old unit data copied here is replaced when the SaveUni output is
                    ' compressed on the next lines.
                    Array.Resize(fil6, fSizeUni)
                    Array.Copy(TeBuf, Pos, fil6, 0, fSizeUni)

                    Dim uData As Byte() = SaveUni(-1, True, True, True, DPathPoint, Is104)
                    tUniSize = uData.Length
                    fil6 = Lzss.Codec.Compress(uData)
                    fSizeUni = fil6.Length

                    ' Unit part layout: compressed size (4 bytes), unit count (first 2 of
                    ' GetBytes's 4 bytes), uncompressed size (4 bytes), then compressed data.
                    Dim totSizeByte(4) As Byte, spezcountByte(2) As Byte, countByte(4) As Byte
                    totSizeByte = BitConverter.GetBytes(fSizeUni)
                    spezcountByte = BitConverter.GetBytes(UnitTable.Length)
                    countByte = BitConverter.GetBytes(tUniSize)

                    Array.Resize(fil6a, fSizeUni + 10)
                    Array.Copy(totSizeByte, 0, fil6a, 0, 4)
                    Array.Copy(spezcountByte, 0, fil6a, 4, 2)
                    Array.Copy(countByte, 0, fil6a, 6, 4)
                    Array.Copy(fil6, 0, fil6a, 10, fSizeUni)

                ElseIf fnInfo.Extension.ToUpperInvariant = ".TEA" Then

                    ' Team, event, political, pilot and persistence parts are built whole by
                    ' CampCMImage, including any header, and are not compressed here.
                    fil7 = CampCMImage.Team(TeamTable, fVer, airTaskingManagers, groundTaskingManagers, navalTaskingManagers)

                ElseIf fnInfo.Extension.ToUpperInvariant = ".EVT" Then

                    fil8 = CampCMImage.EventFile(EventsTable)

                ElseIf fnInfo.Extension.ToUpperInvariant = ".POL" Then

                    fil9 = CampCMImage.PoliticalFile(PoliticalTable, CByte(TeamTable.Length))
                    ' The archive already has a .pol entry, so the append after the loop is
                    ' skipped.
                    SaveOld = False

                ElseIf fnInfo.Extension.ToUpperInvariant = ".PLT" Then

                    fil10 = CampCMImage.PilotsFile(PilotsTable, CallsignTable)


                ElseIf fnInfo.Extension.ToUpperInvariant = ".PST" Then

                    fil11 = CampCMImage.Persistance(PersistantTable, fVer)

                ElseIf fnInfo.Extension.ToUpperInvariant = ".WTH" Then

                    ' Weather data is carried over unchanged from the old archive.
                    Array.Resize(fil12, CInt(FileSize))
                    Array.Copy(TeBuf, FilePos, fil12, 0, FileSize)

                ElseIf fnInfo.Extension.ToUpperInvariant = ".VER" Then

                    Dim newVer As Integer

                    ' Versions from WM_COPYDATA up to 99 are written as 73, and any other value is
                    ' used as is. For example, 100 stays 100 and 103 stays 103.
                    If fVer >= WM_COPYDATA And fVer < 100 Then
                        newVer = 73
                    Else
                        newVer = fVer
                    End If

                    fil13 = CampCMImage.Version(newVer)

                End If
            Next iFil

            ' The .pol part is built and a new entry with its Ext and name is added to
            ' EmbeddedFileInfoTabel, so the write loop lays it out like the others.
            If SaveOld = True Then
                fil9 = CampCMImage.PoliticalFile(PoliticalTable, CByte(TeamTable.Length))
                FileCount += 1
				' ReDim to the current Length grows the table by one element, because VB bounds
				' are upper indices.
				ReDim Preserve EmbeddedFileInfoTabel(EmbeddedFileInfoTabel.Length)
				EmbeddedFileInfoTabel(FileCount - 1).Ext = ".pol"
				EmbeddedFileInfoTabel(FileCount - 1).fileName = Path.GetFileNameWithoutExtension(CampaignTable(0).SaveFile) & ".pol"
			End If

			' Payloads start at offset 4, after the directory-offset slot. The directory's first
			' record starts at 4, after its count.
			Dim Fp As Integer = 4
            Dim fileInfoSize As Integer = 4
            Dim infoPos As Integer = 4
			' The count is taken again from the table, so an appended .pol is included. Entries
			' past the twelfth are dropped.
			FileCount = EmbeddedFileInfoTabel.Length
            FileCount = Math.Min(FileCount, 12)
            Array.Copy(BitConverter.GetBytes(FileCount), 0, fil0, 0, 4)
            Dim tFileIndex As Integer = -1
            ' Payloads are laid out in table order, not in the old archive's order. An entry whose
            ' Ext matches no case below is still counted but gets no record or payload.
            For FCount As Integer = 0 To FileCount - 1
                ' Each case follows the same steps: append the part's payload at Fp, and update
                ' the offset, size and SaveFile-based name of the entry GetEmbNr returns. It then
                ' appends a directory record and moves Fp to the new end.
                Select Case EmbeddedFileInfoTabel(FCount).Ext
                    Case ".te"
                        Array.Resize(fil0a, fil0a.Length + fil1.Length)
                        Array.Copy(fil1, 0, fil0a, Fp, fil1.Length)
                        tFileIndex = GetEmbNr(".te")
                        If tFileIndex > -1 Then
                            EmbeddedFileInfoTabel(tFileIndex).FileOffset = CType(Fp, UInt32)
							EmbeddedFileInfoTabel(tFileIndex).FileSizeBytes = CType(fil1.Length, UInt32)
							EmbeddedFileInfoTabel(tFileIndex).fileName = Path.GetFileNameWithoutExtension(CampaignTable(0).SaveFile) & ".te"
						End If
                        ' The record's name comes from the entry at FCount. CByte throws if the
                        ' encoded name exceeds 255 bytes, before the write is attempted.
                        Dim fn As Byte() = System.Text.Encoding.Default.GetBytes(EmbeddedFileInfoTabel(FCount).fileName)
                        Dim fnLen As Byte = CByte(fn.Length)
                        ' A record takes 9 bytes plus the name: 1 length byte and two 4-byte
                        ' fields. For example, a 10-byte name adds 19 bytes.
                        fileInfoSize += 9 + fnLen
                        Array.Resize(fil0, fileInfoSize)
                        fil0(infoPos) = fnLen
                        infoPos += 1
                        Array.Copy(fn, 0, fil0, infoPos, fnLen)
                        infoPos += fnLen
                        Array.Copy(BitConverter.GetBytes(Fp), 0, fil0, infoPos, 4)
                        infoPos += 4
                        Array.Copy(BitConverter.GetBytes(fil1.Length), 0, fil0, infoPos, 4)
                        infoPos += 4
                        ' Fp becomes the offset of the next payload. For example, after a 100-byte
                        ' first part it is 104.
                        Fp = fil0a.Length
                    Case ".cmp"
                        Array.Resize(fil0a, fil0a.Length + fil2a.Length)
                        Array.Copy(fil2a, 0, fil0a, Fp, fil2a.Length)
                        tFileIndex = GetEmbNr(".cmp")
                        If tFileIndex > -1 Then
                            EmbeddedFileInfoTabel(tFileIndex).FileOffset = CType(Fp, UInt32)
							EmbeddedFileInfoTabel(tFileIndex).FileSizeBytes = CType(fil2a.Length, UInt32)
							EmbeddedFileInfoTabel(tFileIndex).fileName = Path.GetFileNameWithoutExtension(CampaignTable(0).SaveFile) & ".cmp"
						End If
                        Dim fn As Byte() = System.Text.Encoding.Default.GetBytes(EmbeddedFileInfoTabel(FCount).fileName)
                        Dim fnLen As Byte = CByte(fn.Length)
                        fileInfoSize += 9 + fnLen
                        Array.Resize(fil0, fileInfoSize)
                        fil0(infoPos) = fnLen
                        infoPos += 1
                        Array.Copy(fn, 0, fil0, infoPos, fnLen)
                        infoPos += fnLen
                        Array.Copy(BitConverter.GetBytes(Fp), 0, fil0, infoPos, 4)
                        infoPos += 4
                        Array.Copy(BitConverter.GetBytes(fil2a.Length), 0, fil0, infoPos, 4)
                        infoPos += 4
                        Fp = fil0a.Length
                    Case ".obj"
                        Array.Resize(fil0a, fil0a.Length + fil3a.Length)
                        Array.Copy(fil3a, 0, fil0a, Fp, fil3a.Length)
                        tFileIndex = GetEmbNr(".obj")
                        If tFileIndex > -1 Then
                            EmbeddedFileInfoTabel(tFileIndex).FileOffset = CType(Fp, UInt32)
							EmbeddedFileInfoTabel(tFileIndex).FileSizeBytes = CType(fil3a.Length, UInt32)
							EmbeddedFileInfoTabel(tFileIndex).fileName = Path.GetFileNameWithoutExtension(CampaignTable(0).SaveFile) & ".obj"
						End If
                        Dim fn As Byte() = System.Text.Encoding.Default.GetBytes(EmbeddedFileInfoTabel(FCount).fileName)
                        Dim fnLen As Byte = CByte(fn.Length)
                        fileInfoSize += 9 + fnLen
                        Array.Resize(fil0, fileInfoSize)
                        fil0(infoPos) = fnLen
                        infoPos += 1
                        Array.Copy(fn, 0, fil0, infoPos, fnLen)
                        infoPos += fnLen
                        Array.Copy(BitConverter.GetBytes(Fp), 0, fil0, infoPos, 4)
                        infoPos += 4
                        Array.Copy(BitConverter.GetBytes(fil3a.Length), 0, fil0, infoPos, 4)
                        infoPos += 4
                        Fp = fil0a.Length
                    Case ".obd"
                        ' fil4 may be only the 10-byte stub built for an empty delta table.
                        Array.Resize(fil0a, fil0a.Length + fil4.Length)
                        Array.Copy(fil4, 0, fil0a, Fp, fil4.Length)
                        tFileIndex = GetEmbNr(".obd")
                        If tFileIndex > -1 Then
                            EmbeddedFileInfoTabel(tFileIndex).FileOffset = CType(Fp, UInt32)
							EmbeddedFileInfoTabel(tFileIndex).FileSizeBytes = CType(fil4.Length, UInt32)
							EmbeddedFileInfoTabel(tFileIndex).fileName = Path.GetFileNameWithoutExtension(CampaignTable(0).SaveFile) & ".obd"
						End If
                        Dim fn As Byte() = System.Text.Encoding.Default.GetBytes(EmbeddedFileInfoTabel(FCount).fileName)
                        Dim fnLen As Byte = CByte(fn.Length)
                        fileInfoSize += 9 + fnLen
                        Array.Resize(fil0, fileInfoSize)
                        fil0(infoPos) = fnLen
                        infoPos += 1
                        Array.Copy(fn, 0, fil0, infoPos, fnLen)
                        infoPos += fnLen
                        Array.Copy(BitConverter.GetBytes(Fp), 0, fil0, infoPos, 4)
                        infoPos += 4
                        Array.Copy(BitConverter.GetBytes(fil4.Length), 0, fil0, infoPos, 4)
                        infoPos += 4
                        Fp = fil0a.Length
                    Case ".uni"
                        Array.Resize(fil0a, fil0a.Length + fil6a.Length)
                        Array.Copy(fil6a, 0, fil0a, Fp, fil6a.Length)

                        tFileIndex = GetEmbNr(".uni")
                        If tFileIndex > -1 Then
                            EmbeddedFileInfoTabel(tFileIndex).FileOffset = CType(Fp, UInt32)
							EmbeddedFileInfoTabel(tFileIndex).FileSizeBytes = CType(fil6a.Length, UInt32)
							EmbeddedFileInfoTabel(tFileIndex).fileName = Path.GetFileNameWithoutExtension(CampaignTable(0).SaveFile) & ".uni"
						End If
                        Dim fn As Byte() = System.Text.Encoding.Default.GetBytes(EmbeddedFileInfoTabel(FCount).fileName)
                        Dim fnLen As Byte = CByte(fn.Length)
                        fileInfoSize += 9 + fnLen
                        Array.Resize(fil0, fileInfoSize)
                        fil0(infoPos) = fnLen
                        infoPos += 1
                        Array.Copy(fn, 0, fil0, infoPos, fnLen)
                        infoPos += fnLen
                        Array.Copy(BitConverter.GetBytes(Fp), 0, fil0, infoPos, 4)
                        infoPos += 4
                        Array.Copy(BitConverter.GetBytes(fil6a.Length), 0, fil0, infoPos, 4)
                        infoPos += 4
                        Fp = fil0a.Length
                    Case ".tea"
                        Array.Resize(fil0a, fil0a.Length + fil7.Length)
                        Array.Copy(fil7, 0, fil0a, Fp, fil7.Length)
                        tFileIndex = GetEmbNr(".tea")
                        If tFileIndex > -1 Then
                            EmbeddedFileInfoTabel(tFileIndex).FileOffset = CType(Fp, UInt32)
							EmbeddedFileInfoTabel(tFileIndex).FileSizeBytes = CType(fil7.Length, UInt32)
							EmbeddedFileInfoTabel(tFileIndex).fileName = Path.GetFileNameWithoutExtension(CampaignTable(0).SaveFile) & ".tea"
						End If
                        Dim fn As Byte() = System.Text.Encoding.Default.GetBytes(EmbeddedFileInfoTabel(FCount).fileName)
                        Dim fnLen As Byte = CByte(fn.Length)
                        fileInfoSize += 9 + fnLen
                        Array.Resize(fil0, fileInfoSize)
                        fil0(infoPos) = fnLen
                        infoPos += 1
                        Array.Copy(fn, 0, fil0, infoPos, fnLen)
                        infoPos += fnLen
                        Array.Copy(BitConverter.GetBytes(Fp), 0, fil0, infoPos, 4)
                        infoPos += 4
                        Array.Copy(BitConverter.GetBytes(fil7.Length), 0, fil0, infoPos, 4)
                        infoPos += 4
                        Fp = fil0a.Length
                    Case ".evt"
                        Array.Resize(fil0a, fil0a.Length + fil8.Length)
                        Array.Copy(fil8, 0, fil0a, Fp, fil8.Length)
                        tFileIndex = GetEmbNr(".evt")
                        If tFileIndex > -1 Then
                            EmbeddedFileInfoTabel(tFileIndex).FileOffset = CType(Fp, UInt32)
							EmbeddedFileInfoTabel(tFileIndex).FileSizeBytes = CType(fil8.Length, UInt32)
							EmbeddedFileInfoTabel(tFileIndex).fileName = Path.GetFileNameWithoutExtension(CampaignTable(0).SaveFile) & ".evt"
						End If
                        Dim fn As Byte() = System.Text.Encoding.Default.GetBytes(EmbeddedFileInfoTabel(FCount).fileName)
                        Dim fnLen As Byte = CByte(fn.Length)
                        fileInfoSize += 9 + fnLen
                        Array.Resize(fil0, fileInfoSize)
                        fil0(infoPos) = fnLen
                        infoPos += 1
                        Array.Copy(fn, 0, fil0, infoPos, fnLen)
                        infoPos += fnLen
                        Array.Copy(BitConverter.GetBytes(Fp), 0, fil0, infoPos, 4)
                        infoPos += 4
                        Array.Copy(BitConverter.GetBytes(fil8.Length), 0, fil0, infoPos, 4)
                        infoPos += 4
                        Fp = fil0a.Length

					' This also covers the entry appended above when the old archive had no .pol
					' part.
					Case ".pol"
						Array.Resize(fil0a, fil0a.Length + fil9.Length)
						Array.Copy(fil9, 0, fil0a, Fp, fil9.Length)
						tFileIndex = GetEmbNr(".pol")
						If tFileIndex > -1 Then
							EmbeddedFileInfoTabel(tFileIndex).FileOffset = CType(Fp, UInt32)
							EmbeddedFileInfoTabel(tFileIndex).FileSizeBytes = CType(fil9.Length, UInt32)
							EmbeddedFileInfoTabel(tFileIndex).fileName = Path.GetFileNameWithoutExtension(CampaignTable(0).SaveFile) & ".pol"
						End If
						Dim fn As Byte() = System.Text.Encoding.Default.GetBytes(EmbeddedFileInfoTabel(FCount).fileName)
						Dim fnLen As Byte = CByte(fn.Length)
						fileInfoSize += 9 + fnLen
						Array.Resize(fil0, fileInfoSize)
						fil0(infoPos) = fnLen
						infoPos += 1
						Array.Copy(fn, 0, fil0, infoPos, fnLen)
						infoPos += fnLen
                        Array.Copy(BitConverter.GetBytes(Fp), 0, fil0, infoPos, 4)
                        infoPos += 4
                        Array.Copy(BitConverter.GetBytes(fil9.Length), 0, fil0, infoPos, 4)
                        infoPos += 4
						Fp = fil0a.Length
					Case ".plt"
						Array.Resize(fil0a, fil0a.Length + fil10.Length)
						Array.Copy(fil10, 0, fil0a, Fp, fil10.Length)
						tFileIndex = GetEmbNr(".plt")
						If tFileIndex > -1 Then
							EmbeddedFileInfoTabel(tFileIndex).FileOffset = CType(Fp, UInt32)
							EmbeddedFileInfoTabel(tFileIndex).FileSizeBytes = CType(fil10.Length, UInt32)
							EmbeddedFileInfoTabel(tFileIndex).fileName = Path.GetFileNameWithoutExtension(CampaignTable(0).SaveFile) & ".plt"
						End If
						Dim fn As Byte() = System.Text.Encoding.Default.GetBytes(EmbeddedFileInfoTabel(FCount).fileName)
						Dim fnLen As Byte = CByte(fn.Length)
						fileInfoSize += 9 + fnLen
						Array.Resize(fil0, fileInfoSize)
						fil0(infoPos) = fnLen
						infoPos += 1
						Array.Copy(fn, 0, fil0, infoPos, fnLen)
						infoPos += fnLen
                        Array.Copy(BitConverter.GetBytes(Fp), 0, fil0, infoPos, 4)
                        infoPos += 4
                        Array.Copy(BitConverter.GetBytes(fil10.Length), 0, fil0, infoPos, 4)
                        infoPos += 4
						Fp = fil0a.Length
					Case ".pst"
						Array.Resize(fil0a, fil0a.Length + fil11.Length)
						Array.Copy(fil11, 0, fil0a, Fp, fil11.Length)
						tFileIndex = GetEmbNr(".pst")
						If tFileIndex > -1 Then
							EmbeddedFileInfoTabel(tFileIndex).FileOffset = CType(Fp, UInt32)
							EmbeddedFileInfoTabel(tFileIndex).FileSizeBytes = CType(fil11.Length, UInt32)
							EmbeddedFileInfoTabel(tFileIndex).fileName = Path.GetFileNameWithoutExtension(CampaignTable(0).SaveFile) & ".pst"
						End If
						Dim fn As Byte() = System.Text.Encoding.Default.GetBytes(EmbeddedFileInfoTabel(FCount).fileName)
						Dim fnLen As Byte = CByte(fn.Length)
						fileInfoSize += 9 + fnLen
						Array.Resize(fil0, fileInfoSize)
						fil0(infoPos) = fnLen
						infoPos += 1
						Array.Copy(fn, 0, fil0, infoPos, fnLen)
						infoPos += fnLen
                        Array.Copy(BitConverter.GetBytes(Fp), 0, fil0, infoPos, 4)
                        infoPos += 4
                        Array.Copy(BitConverter.GetBytes(fil11.Length), 0, fil0, infoPos, 4)
                        infoPos += 4
						Fp = fil0a.Length
					Case ".wth"
						Array.Resize(fil0a, fil0a.Length + fil12.Length)
                        Array.Copy(fil12, 0, fil0a, Fp, fil12.Length)
                        tFileIndex = GetEmbNr(".wth")
                        If tFileIndex > -1 Then
                            EmbeddedFileInfoTabel(tFileIndex).FileOffset = CType(Fp, UInt32)
                            EmbeddedFileInfoTabel(tFileIndex).FileSizeBytes = CType(fil12.Length, UInt32)
                            EmbeddedFileInfoTabel(tFileIndex).fileName = Path.GetFileNameWithoutExtension(CampaignTable(0).SaveFile) & ".wth"

						End If
                        Dim fn As Byte() = System.Text.Encoding.Default.GetBytes(EmbeddedFileInfoTabel(FCount).fileName)
                        Dim fnLen As Byte = CByte(fn.Length)
                        fileInfoSize += 9 + fnLen
                        Array.Resize(fil0, fileInfoSize)
                        fil0(infoPos) = fnLen
                        infoPos += 1
                        Array.Copy(fn, 0, fil0, infoPos, fnLen)
                        infoPos += fnLen
                        Array.Copy(BitConverter.GetBytes(Fp), 0, fil0, infoPos, 4)
                        infoPos += 4
                        Array.Copy(BitConverter.GetBytes(fil12.Length), 0, fil0, infoPos, 4)
                        infoPos += 4
                        Fp = fil0a.Length
                    Case ".ver"
                        Array.Resize(fil0a, fil0a.Length + fil13.Length)
                        Array.Copy(fil13, 0, fil0a, Fp, fil13.Length)
                        tFileIndex = GetEmbNr(".ver")
                        If tFileIndex > -1 Then
                            EmbeddedFileInfoTabel(tFileIndex).FileOffset = CType(Fp, UInt32)
                            EmbeddedFileInfoTabel(tFileIndex).FileSizeBytes = CType(fil13.Length, UInt32)
                            EmbeddedFileInfoTabel(tFileIndex).fileName = Path.GetFileNameWithoutExtension(CampaignTable(0).SaveFile) & ".ver"
                        End If
                        Dim fn As Byte() = System.Text.Encoding.Default.GetBytes(EmbeddedFileInfoTabel(FCount).fileName)
                        Dim fnLen As Byte = CByte(fn.Length)
                        fileInfoSize += 9 + fnLen
                        Array.Resize(fil0, fileInfoSize)
                        fil0(infoPos) = fnLen
                        infoPos += 1
                        Array.Copy(fn, 0, fil0, infoPos, fnLen)
                        infoPos += fnLen
						Array.Copy(BitConverter.GetBytes(Fp), 0, fil0, infoPos, 4)
						infoPos += 4
						Array.Copy(BitConverter.GetBytes(fil13.Length), 0, fil0, infoPos, 4)
                        infoPos += 4
                        Fp = fil0a.Length
				End Select
			Next FCount

            ' The directory goes after the last payload, and its offset is stored in the first
            ' four bytes. For example, 500 bytes of payload plus the slot gives 504.
            Dim Space As Integer = fil0a.Length
            Array.Copy(BitConverter.GetBytes(fil0a.Length), 0, fil0a, 0, 4)
            Array.Resize(fil0a, fil0a.Length + fil0.Length)
            Array.Copy(fil0, 0, fil0a, Space, fil0.Length)

            Dim temp As String = System.IO.Path.GetDirectoryName(FileName)
            Dim temp1 As String = System.IO.Path.GetFileNameWithoutExtension(FileName)
            Dim temp2 As String = System.IO.Path.GetExtension(FileName)
            temp = temp & "\" & temp1 & "_New" & temp2
            ' The output path is FileName, set to SaveFile at the start. FileMode.Create
            ' overwrites any existing file there.
            temp = FileName


            ' The success message, file label and recent-file update happen only if the write does
            ' not throw. On failure the cursor is reset, the error is shown and the save stops.
            Try
                Using objWriter As New System.IO.FileStream(temp, FileMode.Create)
                    objWriter.Write(fil0a, 0, fil0a.Length)
					objWriter.Close()
					Cursor = Cursors.Arrow
					MessageBox.Show(temp & vbNewLine & vbNewLine & "Saved Ok", "Message", MessageBoxButtons.OK, MessageBoxIcon.Information)
					lblFileName.Text = temp
					UpdateRecent()
				End Using
			Catch ex As Exception
				Cursor = Cursors.Arrow
				MessageBox.Show(temp & vbNewLine & vbNewLine & ex.Message, "Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
				Exit Sub
			End Try

			' The objective XML is written only when both version fields reach these thresholds
			' and IsTeNew is set.
			If MinorPart >= 35 And Build >= 20434 Then
				If IsTeNew Then
					SaveCampObjDataXml()
				End If

            End If

            ' Force-deny links are saved only when marked, and this happens only after the archive
            ' write succeeded.
            If MarkForceDenyForSave Then
                SaveForceDenyLink(ForceDenyFile)
            End If

            ' This also resets the cursor when the success path inside the Try already set it.
            Cursor = Cursors.Arrow

        End If

	End Sub
End Class
End Namespace
