' Fills fifteen colour-keyed icon arrays and the squadron patch list from resource bundle index
' (.idx) files. Each loader runs only while blnLoaded is True. It first looks for its file under
' artdir\resource and, if that is absent, under strFalconDir\data\art\resource, then walks every
' resource in the bundle with an F4ResourceBundleReader. The icon loaders keep only bitmap
' resources, make one fixed colour transparent, append each bitmap with its resource ID to the
' matching array, and ignore any exception raised by a single resource. LoadPatches instead keeps
' its reader in the PatchresourceBundleReader field and records one resource ID per resource in
' PatchList, so artdir and strFalconDir must both be set before any loader is called.
#Region " Imports "

Imports MissionCommander.fclsDataGridViewColorCodedRowTemplate
Imports MissionCommander.CustomDialog
Imports BMSUtils.BMSUtils.Resources
Imports BMSUtils.BMSUtils
Imports MissionCommander.F4Utils.Campaign.F4CampEnums
Imports MissionCommander.BMS
Imports MissionCommander.fclsUtilities
Imports MissionCommander.MC_SplashScreen.fclsSplashScreen
Imports MissionCommander.MC_FlightPlan.fclsFlightPlan
Imports MissionCommander.fclsUserPreferences
Imports MissionCommander.F4Utils.Terrain
Imports MissionCommander.Global_Variables
Imports MissionCommander.MC_NewThreatOptions.fclsNewThreatOptions
Imports MissionCommander.MC_TRFEditor.fclsTRFEditor
Imports MissionCommander.MC_TOTEditor.fclsTOTEditor
Imports MissionCommander.MC_ROEEditor.fclsROEEditor
Imports MissionCommander.MC_Waypoint.fclsWaypoint
Imports MissionCommander.MC_LandingSiteEditor.fclsLandingSiteEditor
Imports MissionCommander.F4Utils.Campaign.F4CampaignSave
Imports MissionCommander.FormsTransitions
Imports MissionCommander.F4Utils.Common
Imports MissionCommander.F4Utils
Imports System.IO

#End Region

Namespace MissionCommander

Partial Public Class fclsMain
    Inherits System.Windows.Forms.Form

#Region " Properties "

    ''' <summary>
    ''' Install root used for the fallback lookup. Every loader appends "\data\art\resource\..." to
    ''' it directly, so it is expected without a trailing backslash; with one, the path would
    ''' contain a doubled separator.
    ''' </summary>
    Public strFalconDir As String

    ''' <summary>
    ''' Gate for every loader in this file. While it is False, each loader returns at once and
    ''' leaves its array, PatchList and PatchresourceBundleReader exactly as they were.
    ''' </summary>
    Public blnLoaded As Boolean

    ''' <summary>
    ''' Art directory checked before the fallback; the loaders add a trailing backslash when one is
    ''' missing. It must be a non-empty string: Mid with a start position of 0 throws
    ''' ArgumentException, and a Nothing value fails on .Length before any file is tried.
    ''' </summary>
    Public artdir As String

#End Region

#Region " Icon loaders "

    ''' <summary>
    ''' Per-colour icon tables, one per bundle file. Each stays Nothing until its loader finds a
    ''' bitmap, then grows by one element per bitmap. An index here is therefore a position among
    ''' the bitmaps, not the bundle's resource index; use the Name member to locate a specific icon.
    ''' </summary>
    Public IconsBrown() As IconIDs
    Public IconsGreen() As IconIDs
    Public IconsGray() As IconIDs
    Public IconsOrange() As IconIDs
    Public IconsRed() As IconIDs
    Public IconsWhite() As IconIDs
    Public IconsYellow() As IconIDs
    Public IconsLiteBlue() As IconIDs
    Public IconsLiteBrown() As IconIDs
    Public IconsLiteGreen() As IconIDs
    Public IconsLiteGray() As IconIDs
    Public IconsLiteOrange() As IconIDs
    Public IconsLiteRed() As IconIDs
    Public IconsLiteWhite() As IconIDs
    Public IconsLiteYellow() As IconIDs
  
    ''' <summary>
    ''' Loads brndark.idx into IconsBrown. Example: with artdir "D:\art", the file tried first is
    ''' "D:\art\resource\brndark.idx". If that file is missing, strFalconDir &amp;
    ''' "\data\art\resource\brndark.idx" is used instead. If neither exists, IconsBrown keeps
    ''' whatever it already held, which is Nothing on a first call.
    ''' </summary>
    Private Sub LoadIconBrown()

        If blnLoaded Then

            Dim strC As String = artdir
            ' Ensures a trailing separator so the relative "resource\..." part joins cleanly;
            ' "D:\art" and "D:\art\" both become "D:\art\".
            If Mid(strC, strC.Length, 1) <> "\" Then strC = strC & "\"

            Dim strIdx As String = strC & "resource\brndark.idx"

            ' The fallback path replaces the first one without its own existence check; the
            ' File.Exists test below decides whether anything is loaded at all.
            If Not File.Exists(strIdx) Then
                strIdx = strFalconDir & "\data\art\resource\brndark.idx"
            End If

            If File.Exists(strIdx) Then
                ' A fresh reader is created on every call and kept only in a local. Only the
                ' extracted bitmaps outlive this method, through the array entries.
                Dim F4Resources As New F4ResourceBundleReader

                F4Resources.Load(strIdx)

                ' Visits every resource index, including non-bitmap entries that the type test
                ' below skips. A bundle with NumResources of 0 makes the loop run zero times and
                ' leaves the array unchanged.
                For x As Integer = 0 To F4Resources.NumResources - 1
                    ' The Try wraps a single resource, so an exception from GetResourceType,
                    ' GetImageResource or MakeTransparent drops only that entry. The loop then
                    ' continues with the next index, and no message is shown.
                    Try
                        If F4Resources.GetResourceType(x) = F4ResourceType.RESOURCE_TYPE_BITMAP Then

                            Dim bMap As Bitmap = F4Resources.GetImageResource(x)
                            ' Every pixel whose colour equals this exact ARGB value becomes
                            ' transparent, so those pixels do not paint when the icon is drawn.
                            Dim transColor = Color.FromArgb(0, 248, 0, 248)
                            bMap.MakeTransparent(transColor)

                            If Not bMap Is Nothing Then
                                ' ReDim Preserve grows the array by one and keeps the earlier
                                ' icons: Nothing becomes length 1, and length 3 becomes length 4.
                                ' The array is never cleared first, so a second call appends the
                                ' bundle's icons again after the ones already there.
                                If IconsBrown Is Nothing Then
                                    ReDim Preserve IconsBrown(0)
                                Else
                                    ReDim Preserve IconsBrown(IconsBrown.Length)
                                End If

                                ' The newly added slot is always the last one, so Length - 1
                                ' addresses it. For example, after growing from length 3 to length
                                ' 4 this writes index 3.
                                IconsBrown(IconsBrown.Length - 1).Icon = bMap
                                ' Name holds the bundle's resource ID. It is the reliable key for
                                ' finding an icon, because array positions skip every non-bitmap
                                ' resource.
                                IconsBrown(IconsBrown.Length - 1).Name = F4Resources.GetResourceID(x)
                            End If
                        End If
                    Catch ex As Exception
                        'hmmmm no worries
                    End Try
                Next

            End If

        End If
    End Sub

    ''' <summary>
    ''' Loads grydark.idx into IconsGray using the same two-step path lookup, bitmap filter and
    ''' append-by-one growth as LoadIconBrown.
    ''' </summary>
    Private Sub LoadIconGray()

        If blnLoaded Then

            Dim strC As String = artdir
            If Mid(strC, strC.Length, 1) <> "\" Then strC = strC & "\"

            Dim strIdx As String = strC & "resource\grydark.idx"

            ' Falls back to the install-root copy only when artdir has no grydark.idx.
            If Not File.Exists(strIdx) Then
                strIdx = strFalconDir & "\data\art\resource\grydark.idx"
            End If

            If File.Exists(strIdx) Then
                Dim F4Resources As New F4ResourceBundleReader

                F4Resources.Load(strIdx)

                ' If the bundle holds four resources and only the 1st and 3rd are bitmaps,
                ' IconsGray gains two entries, at indexes 0 and 1, carrying those two resource
                ' IDs.
                For x As Integer = 0 To F4Resources.NumResources - 1
                    Try
                        If F4Resources.GetResourceType(x) = F4ResourceType.RESOURCE_TYPE_BITMAP Then

                            Dim bMap As Bitmap = F4Resources.GetImageResource(x)
                            Dim transColor = Color.FromArgb(0, 248, 0, 248)
                            bMap.MakeTransparent(transColor)

                            If Not bMap Is Nothing Then
                                ' The first bitmap found turns a Nothing array into a single
                                ' element. Later bitmaps extend it, so icons from earlier calls
                                ' stay in front.
                                If IconsGray Is Nothing Then
                                    ReDim Preserve IconsGray(0)
                                Else
                                    ReDim Preserve IconsGray(IconsGray.Length)
                                End If

                                IconsGray(IconsGray.Length - 1).Icon = bMap
                                IconsGray(IconsGray.Length - 1).Name = F4Resources.GetResourceID(x)
                            End If
                        End If
                    Catch ex As Exception
                        'hmmmm no worries
                    End Try
                Next

            End If

        End If
    End Sub

    ''' <summary>
    ''' Loads grndark.idx into IconsGreen. When blnLoaded is False, or neither candidate file
    ''' exists, IconsGreen is left exactly as it was.
    ''' </summary>
    Private Sub LoadIconGreen()

        If blnLoaded Then

            Dim strC As String = artdir
            If Mid(strC, strC.Length, 1) <> "\" Then strC = strC & "\"

            Dim strIdx As String = strC & "resource\grndark.idx"

            If Not File.Exists(strIdx) Then
                strIdx = strFalconDir & "\data\art\resource\grndark.idx"
            End If

            If File.Exists(strIdx) Then
                Dim F4Resources As New F4ResourceBundleReader

                F4Resources.Load(strIdx)

                For x As Integer = 0 To F4Resources.NumResources - 1
                    ' An exception from one resource only skips that resource; bitmaps already
                    ' appended in this pass stay in IconsGreen.
                    Try
                        If F4Resources.GetResourceType(x) = F4ResourceType.RESOURCE_TYPE_BITMAP Then

                            Dim bMap As Bitmap = F4Resources.GetImageResource(x)
                            Dim transColor = Color.FromArgb(0, 248, 0, 248)
                            bMap.MakeTransparent(transColor)

                            If Not bMap Is Nothing Then
                                If IconsGreen Is Nothing Then
                                    ReDim Preserve IconsGreen(0)
                                Else
                                    ' Length is one past the last index, so ReDim to Length adds
                                    ' exactly one slot. Example: length 2 (indexes 0 to 1) becomes
                                    ' indexes 0 to 2.
                                    ReDim Preserve IconsGreen(IconsGreen.Length)
                                End If

                                IconsGreen(IconsGreen.Length - 1).Icon = bMap
                                IconsGreen(IconsGreen.Length - 1).Name = F4Resources.GetResourceID(x)
                            End If
                        End If
                    Catch ex As Exception
                        'hmmmm no worries
                    End Try
                Next

            End If

        End If
    End Sub

    ''' <summary>
    ''' Loads orndark.idx into IconsOrange. The file under artdir wins over the install-root copy
    ''' whenever both exist.
    ''' </summary>
    Private Sub LoadIconOrange()

        If blnLoaded Then

            Dim strC As String = artdir
            If Mid(strC, strC.Length, 1) <> "\" Then strC = strC & "\"

            Dim strIdx As String = strC & "resource\orndark.idx"

            If Not File.Exists(strIdx) Then
                strIdx = strFalconDir & "\data\art\resource\orndark.idx"
            End If

            If File.Exists(strIdx) Then
                Dim F4Resources As New F4ResourceBundleReader

                F4Resources.Load(strIdx)

                ' The reader's resource order sets the order of IconsOrange, because each bitmap
                ' is appended as it is met.
                For x As Integer = 0 To F4Resources.NumResources - 1
                    Try
                        If F4Resources.GetResourceType(x) = F4ResourceType.RESOURCE_TYPE_BITMAP Then

                            Dim bMap As Bitmap = F4Resources.GetImageResource(x)
                            Dim transColor = Color.FromArgb(0, 248, 0, 248)
                            bMap.MakeTransparent(transColor)

                            If Not bMap Is Nothing Then
                                If IconsOrange Is Nothing Then
                                    ReDim Preserve IconsOrange(0)
                                Else
                                    ReDim Preserve IconsOrange(IconsOrange.Length)
                                End If

                                ' Icon and Name are written into the same new slot, keeping each
                                ' bitmap paired with its own resource ID.
                                IconsOrange(IconsOrange.Length - 1).Icon = bMap
                                IconsOrange(IconsOrange.Length - 1).Name = F4Resources.GetResourceID(x)
                            End If
                        End If
                    Catch ex As Exception
                        'hmmmm no worries
                    End Try
                Next

            End If

        End If
    End Sub

    ''' <summary>
    ''' Loads reddark.idx into IconsRed with the same lookup and the same transparency treatment as
    ''' the other dark-bundle loaders.
    ''' </summary>
    Private Sub LoadIconRed()

        If blnLoaded Then

            Dim strC As String = artdir
            If Mid(strC, strC.Length, 1) <> "\" Then strC = strC & "\"

            ' The relative part is appended to the normalised artdir, giving
            ' "...\resource\reddark.idx" whether or not artdir ended with a backslash.
            Dim strIdx As String = strC & "resource\reddark.idx"

            If Not File.Exists(strIdx) Then
                strIdx = strFalconDir & "\data\art\resource\reddark.idx"
            End If

            If File.Exists(strIdx) Then
                Dim F4Resources As New F4ResourceBundleReader

                F4Resources.Load(strIdx)

                For x As Integer = 0 To F4Resources.NumResources - 1
                    Try
                        If F4Resources.GetResourceType(x) = F4ResourceType.RESOURCE_TYPE_BITMAP Then

                            Dim bMap As Bitmap = F4Resources.GetImageResource(x)
                            Dim transColor = Color.FromArgb(0, 248, 0, 248)
                            bMap.MakeTransparent(transColor)

                            If Not bMap Is Nothing Then
                                If IconsRed Is Nothing Then
                                    ReDim Preserve IconsRed(0)
                                Else
                                    ' Each append copies the existing elements into a new array
                                    ' one element larger, so loading n bitmaps performs n resizes.
                                    ReDim Preserve IconsRed(IconsRed.Length)
                                End If

                                IconsRed(IconsRed.Length - 1).Icon = bMap
                                IconsRed(IconsRed.Length - 1).Name = F4Resources.GetResourceID(x)
                            End If
                        End If
                    Catch ex As Exception
                        'hmmmm no worries
                    End Try
                Next

            End If

        End If
    End Sub

    ''' <summary>
    ''' Loads whtdark.idx into IconsWhite. Repeated calls keep appending, so IconsWhite's length
    ''' grows by the bundle's bitmap count each time blnLoaded is True.
    ''' </summary>
    Private Sub LoadIconWhite()

        If blnLoaded Then

            Dim strC As String = artdir
            If Mid(strC, strC.Length, 1) <> "\" Then strC = strC & "\"

            Dim strIdx As String = strC & "resource\whtdark.idx"

            If Not File.Exists(strIdx) Then
                strIdx = strFalconDir & "\data\art\resource\whtdark.idx"
            End If

            If File.Exists(strIdx) Then
                Dim F4Resources As New F4ResourceBundleReader

                F4Resources.Load(strIdx)

                ' Resources that are not of type RESOURCE_TYPE_BITMAP add nothing to IconsWhite
                ' but still use up a resource index.
                For x As Integer = 0 To F4Resources.NumResources - 1
                    Try
                        If F4Resources.GetResourceType(x) = F4ResourceType.RESOURCE_TYPE_BITMAP Then

                            Dim bMap As Bitmap = F4Resources.GetImageResource(x)
                            Dim transColor = Color.FromArgb(0, 248, 0, 248)
                            bMap.MakeTransparent(transColor)

                            If Not bMap Is Nothing Then
                                If IconsWhite Is Nothing Then
                                    ReDim Preserve IconsWhite(0)
                                Else
                                    ReDim Preserve IconsWhite(IconsWhite.Length)
                                End If

                                IconsWhite(IconsWhite.Length - 1).Icon = bMap
                                IconsWhite(IconsWhite.Length - 1).Name = F4Resources.GetResourceID(x)
                            End If
                        End If
                    Catch ex As Exception
                        'hmmmm no worries
                    End Try
                Next

            End If

        End If
    End Sub

    ''' <summary>
    ''' Loads ylwdark.idx into IconsYellow, the last of the dark-bundle loaders.
    ''' </summary>
    Private Sub LoadIconYellow()

        If blnLoaded Then

            Dim strC As String = artdir
            If Mid(strC, strC.Length, 1) <> "\" Then strC = strC & "\"

            Dim strIdx As String = strC & "resource\ylwdark.idx"

            If Not File.Exists(strIdx) Then
                strIdx = strFalconDir & "\data\art\resource\ylwdark.idx"
            End If

            If File.Exists(strIdx) Then
                Dim F4Resources As New F4ResourceBundleReader

                F4Resources.Load(strIdx)

                ' For a bundle whose resources are all bitmaps, IconsYellow gains exactly
                ' NumResources entries, and entry i carries resource i's ID only on the first
                ' call.
                For x As Integer = 0 To F4Resources.NumResources - 1
                    Try
                        If F4Resources.GetResourceType(x) = F4ResourceType.RESOURCE_TYPE_BITMAP Then

                            Dim bMap As Bitmap = F4Resources.GetImageResource(x)
                            Dim transColor = Color.FromArgb(0, 248, 0, 248)
                            bMap.MakeTransparent(transColor)

                            If Not bMap Is Nothing Then
                                If IconsYellow Is Nothing Then
                                    ReDim Preserve IconsYellow(0)
                                Else
                                    ReDim Preserve IconsYellow(IconsYellow.Length)
                                End If

                                IconsYellow(IconsYellow.Length - 1).Icon = bMap
                                IconsYellow(IconsYellow.Length - 1).Name = F4Resources.GetResourceID(x)
                            End If
                        End If
                    Catch ex As Exception
                        'hmmmm no worries
                    End Try
                Next

            End If
        End If
    End Sub

    ''' <summary>
    ''' Loads blulite.idx into IconsLiteBlue. The lite loaders use "lite" bundle file names but
    ''' otherwise follow LoadIconBrown step for step.
    ''' </summary>
    Private Sub LoadIconLiteBlue()

        If blnLoaded Then

            Dim strC As String = artdir
            If Mid(strC, strC.Length, 1) <> "\" Then strC = strC & "\"

            ' The file name is the only part that differs from the dark loaders; the artdir-first,
            ' strFalconDir-second order is the same.
            Dim strIdx As String = strC & "resource\blulite.idx"

            If Not File.Exists(strIdx) Then
                strIdx = strFalconDir & "\data\art\resource\blulite.idx"
            End If

            If File.Exists(strIdx) Then
                Dim F4Resources As New F4ResourceBundleReader

                F4Resources.Load(strIdx)

                For x As Integer = 0 To F4Resources.NumResources - 1
                    Try
                        If F4Resources.GetResourceType(x) = F4ResourceType.RESOURCE_TYPE_BITMAP Then

                            Dim bMap As Bitmap = F4Resources.GetImageResource(x)
                            Dim transColor = Color.FromArgb(0, 248, 0, 248)
                            bMap.MakeTransparent(transColor)

                            If Not bMap Is Nothing Then
                                If IconsLiteBlue Is Nothing Then
                                    ReDim Preserve IconsLiteBlue(0)
                                Else
                                    ' Growing by one per bitmap keeps IconsLiteBlue's length equal
                                    ' to the number of bitmaps loaded across every call so far.
                                    ReDim Preserve IconsLiteBlue(IconsLiteBlue.Length)
                                End If

                                IconsLiteBlue(IconsLiteBlue.Length - 1).Icon = bMap
                                IconsLiteBlue(IconsLiteBlue.Length - 1).Name = F4Resources.GetResourceID(x)
                            End If
                        End If
                    Catch ex As Exception
                        'hmmmm no worries
                    End Try
                Next

            End If
        End If
    End Sub

    ''' <summary>
    ''' Loads brnlite.idx into IconsLiteBrown; brndark.idx feeds IconsBrown separately, so the two
    ''' arrays never share entries.
    ''' </summary>
    Private Sub LoadIconLiteBrown()

        If blnLoaded Then

            Dim strC As String = artdir
            If Mid(strC, strC.Length, 1) <> "\" Then strC = strC & "\"

            Dim strIdx As String = strC & "resource\brnlite.idx"

            If Not File.Exists(strIdx) Then
                strIdx = strFalconDir & "\data\art\resource\brnlite.idx"
            End If

            If File.Exists(strIdx) Then
                Dim F4Resources As New F4ResourceBundleReader

                F4Resources.Load(strIdx)

                ' Enumeration uses the reader's resource indexes 0 to NumResources - 1; the
                ' resource ID read below is a separate value from that index.
                For x As Integer = 0 To F4Resources.NumResources - 1
                    Try
                        If F4Resources.GetResourceType(x) = F4ResourceType.RESOURCE_TYPE_BITMAP Then

                            Dim bMap As Bitmap = F4Resources.GetImageResource(x)
                            Dim transColor = Color.FromArgb(0, 248, 0, 248)
                            bMap.MakeTransparent(transColor)

                            If Not bMap Is Nothing Then
                                If IconsLiteBrown Is Nothing Then
                                    ReDim Preserve IconsLiteBrown(0)
                                Else
                                    ReDim Preserve IconsLiteBrown(IconsLiteBrown.Length)
                                End If

                                IconsLiteBrown(IconsLiteBrown.Length - 1).Icon = bMap
                                IconsLiteBrown(IconsLiteBrown.Length - 1).Name = F4Resources.GetResourceID(x)
                            End If
                        End If
                    Catch ex As Exception
                        'hmmmm no worries
                    End Try
                Next

            End If
        End If
    End Sub

    ''' <summary>
    ''' Loads grylite.idx into IconsLiteGray. A missing file on both paths is silent: no exception
    ''' is raised and the array keeps its old contents.
    ''' </summary>
    Private Sub LoadIconLiteGray()

        If blnLoaded Then

            Dim strC As String = artdir
            If Mid(strC, strC.Length, 1) <> "\" Then strC = strC & "\"

            Dim strIdx As String = strC & "resource\grylite.idx"

            If Not File.Exists(strIdx) Then
                strIdx = strFalconDir & "\data\art\resource\grylite.idx"
            End If

            If File.Exists(strIdx) Then
                Dim F4Resources As New F4ResourceBundleReader

                F4Resources.Load(strIdx)

                ' Each index is tested for type before any image is read, so non-bitmap resources
                ' never reach GetImageResource.
                For x As Integer = 0 To F4Resources.NumResources - 1
                    Try
                        If F4Resources.GetResourceType(x) = F4ResourceType.RESOURCE_TYPE_BITMAP Then

                            Dim bMap As Bitmap = F4Resources.GetImageResource(x)
                            Dim transColor = Color.FromArgb(0, 248, 0, 248)
                            bMap.MakeTransparent(transColor)

                            If Not bMap Is Nothing Then
                                If IconsLiteGray Is Nothing Then
                                    ReDim Preserve IconsLiteGray(0)
                                Else
                                    ReDim Preserve IconsLiteGray(IconsLiteGray.Length)
                                End If

                                IconsLiteGray(IconsLiteGray.Length - 1).Icon = bMap
                                IconsLiteGray(IconsLiteGray.Length - 1).Name = F4Resources.GetResourceID(x)
                            End If
                        End If
                    Catch ex As Exception
                        'hmmmm no worries
                    End Try
                Next

            End If
        End If
    End Sub

    ''' <summary>
    ''' Loads grnlite.idx into IconsLiteGreen, with the same per-resource exception handling as
    ''' LoadIconBrown.
    ''' </summary>
    Private Sub LoadIconLiteGreen()

        If blnLoaded Then

            Dim strC As String = artdir
            If Mid(strC, strC.Length, 1) <> "\" Then strC = strC & "\"

            Dim strIdx As String = strC & "resource\grnlite.idx"

            If Not File.Exists(strIdx) Then
                strIdx = strFalconDir & "\data\art\resource\grnlite.idx"
            End If

            If File.Exists(strIdx) Then
                Dim F4Resources As New F4ResourceBundleReader

                F4Resources.Load(strIdx)

                For x As Integer = 0 To F4Resources.NumResources - 1
                    Try
                        If F4Resources.GetResourceType(x) = F4ResourceType.RESOURCE_TYPE_BITMAP Then

                            Dim bMap As Bitmap = F4Resources.GetImageResource(x)
                            Dim transColor = Color.FromArgb(0, 248, 0, 248)
                            bMap.MakeTransparent(transColor)

                            If Not bMap Is Nothing Then
                                If IconsLiteGreen Is Nothing Then
                                    ReDim Preserve IconsLiteGreen(0)
                                Else
                                    ' IconsLiteGreen is only resized after the transparency step
                                    ' has run for this bitmap, so a failure before this point adds
                                    ' no slot.
                                    ReDim Preserve IconsLiteGreen(IconsLiteGreen.Length)
                                End If

                                IconsLiteGreen(IconsLiteGreen.Length - 1).Icon = bMap
                                IconsLiteGreen(IconsLiteGreen.Length - 1).Name = F4Resources.GetResourceID(x)
                            End If
                        End If
                    Catch ex As Exception
                        'hmmmm no worries
                    End Try
                Next

            End If
        End If
    End Sub

    ''' <summary>
    ''' Loads ornlite.idx into IconsLiteOrange. artdir must end, after normalisation, in the folder
    ''' that contains "resource", not in "resource" itself.
    ''' </summary>
    Private Sub LoadIconLiteOrange()

        If blnLoaded Then

            Dim strC As String = artdir
            If Mid(strC, strC.Length, 1) <> "\" Then strC = strC & "\"

            Dim strIdx As String = strC & "resource\ornlite.idx"

            If Not File.Exists(strIdx) Then
                strIdx = strFalconDir & "\data\art\resource\ornlite.idx"
            End If

            If File.Exists(strIdx) Then
                Dim F4Resources As New F4ResourceBundleReader

                F4Resources.Load(strIdx)

                ' A loaded bundle with three bitmaps and two other resources runs the loop five
                ' times and appends three icons.
                For x As Integer = 0 To F4Resources.NumResources - 1
                    Try
                        If F4Resources.GetResourceType(x) = F4ResourceType.RESOURCE_TYPE_BITMAP Then

                            Dim bMap As Bitmap = F4Resources.GetImageResource(x)
                            Dim transColor = Color.FromArgb(0, 248, 0, 248)
                            bMap.MakeTransparent(transColor)

                            If Not bMap Is Nothing Then
                                If IconsLiteOrange Is Nothing Then
                                    ReDim Preserve IconsLiteOrange(0)
                                Else
                                    ReDim Preserve IconsLiteOrange(IconsLiteOrange.Length)
                                End If

                                IconsLiteOrange(IconsLiteOrange.Length - 1).Icon = bMap
                                IconsLiteOrange(IconsLiteOrange.Length - 1).Name = F4Resources.GetResourceID(x)
                            End If
                        End If
                    Catch ex As Exception
                        'hmmmm no worries
                    End Try
                Next

            End If
        End If
    End Sub

    ''' <summary>
    ''' Loads redlite.idx into IconsLiteRed, using the same lookup as LoadIconRed but a separate
    ''' file and array.
    ''' </summary>
    Private Sub LoadIconLiteRed()

        If blnLoaded Then

            Dim strC As String = artdir
            If Mid(strC, strC.Length, 1) <> "\" Then strC = strC & "\"

            Dim strIdx As String = strC & "resource\redlite.idx"

            If Not File.Exists(strIdx) Then
                strIdx = strFalconDir & "\data\art\resource\redlite.idx"
            End If

            If File.Exists(strIdx) Then
                Dim F4Resources As New F4ResourceBundleReader

                F4Resources.Load(strIdx)

                For x As Integer = 0 To F4Resources.NumResources - 1
                    Try
                        If F4Resources.GetResourceType(x) = F4ResourceType.RESOURCE_TYPE_BITMAP Then

                            Dim bMap As Bitmap = F4Resources.GetImageResource(x)
                            Dim transColor = Color.FromArgb(0, 248, 0, 248)
                            bMap.MakeTransparent(transColor)

                            If Not bMap Is Nothing Then
                                If IconsLiteRed Is Nothing Then
                                    ReDim Preserve IconsLiteRed(0)
                                Else
                                    ReDim Preserve IconsLiteRed(IconsLiteRed.Length)
                                End If

                                ' Writing through Length - 1 immediately after the resize targets
                                ' the slot just created, never an earlier icon.
                                IconsLiteRed(IconsLiteRed.Length - 1).Icon = bMap
                                IconsLiteRed(IconsLiteRed.Length - 1).Name = F4Resources.GetResourceID(x)
                            End If
                        End If
                    Catch ex As Exception
                        'hmmmm no worries
                    End Try
                Next

            End If
        End If
    End Sub

    ''' <summary>
    ''' Loads whtlite.idx into IconsLiteWhite. Because it is gated by blnLoaded, it has no effect if
    ''' called before that flag is set.
    ''' </summary>
    Private Sub LoadIconLiteWhite()

        If blnLoaded Then

            Dim strC As String = artdir
            If Mid(strC, strC.Length, 1) <> "\" Then strC = strC & "\"

            Dim strIdx As String = strC & "resource\whtlite.idx"

            If Not File.Exists(strIdx) Then
                strIdx = strFalconDir & "\data\art\resource\whtlite.idx"
            End If

            If File.Exists(strIdx) Then
                Dim F4Resources As New F4ResourceBundleReader

                F4Resources.Load(strIdx)

                ' Every bitmap resource gets its own Bitmap object from GetImageResource, and that
                ' object is stored in the array without being copied again.
                For x As Integer = 0 To F4Resources.NumResources - 1
                    Try
                        If F4Resources.GetResourceType(x) = F4ResourceType.RESOURCE_TYPE_BITMAP Then

                            Dim bMap As Bitmap = F4Resources.GetImageResource(x)
                            Dim transColor = Color.FromArgb(0, 248, 0, 248)
                            bMap.MakeTransparent(transColor)

                            If Not bMap Is Nothing Then
                                If IconsLiteWhite Is Nothing Then
                                    ReDim Preserve IconsLiteWhite(0)
                                Else
                                    ReDim Preserve IconsLiteWhite(IconsLiteWhite.Length)
                                End If

                                IconsLiteWhite(IconsLiteWhite.Length - 1).Icon = bMap
                                IconsLiteWhite(IconsLiteWhite.Length - 1).Name = F4Resources.GetResourceID(x)
                            End If
                        End If
                    Catch ex As Exception
                        'hmmmm no worries
                    End Try
                Next

            End If
        End If
    End Sub

    ''' <summary>
    ''' Loads ylwlite.idx into IconsLiteYellow, the last of the fifteen icon loaders in this region.
    ''' </summary>
    Private Sub LoadIconLiteYellow()

        If blnLoaded Then

            Dim strC As String = artdir
            If Mid(strC, strC.Length, 1) <> "\" Then strC = strC & "\"

            Dim strIdx As String = strC & "resource\ylwlite.idx"

            If Not File.Exists(strIdx) Then
                strIdx = strFalconDir & "\data\art\resource\ylwlite.idx"
            End If

            If File.Exists(strIdx) Then
                Dim F4Resources As New F4ResourceBundleReader

                F4Resources.Load(strIdx)

                For x As Integer = 0 To F4Resources.NumResources - 1
                    Try
                        If F4Resources.GetResourceType(x) = F4ResourceType.RESOURCE_TYPE_BITMAP Then

                            Dim bMap As Bitmap = F4Resources.GetImageResource(x)
                            Dim transColor = Color.FromArgb(0, 248, 0, 248)
                            bMap.MakeTransparent(transColor)

                            If Not bMap Is Nothing Then
                                If IconsLiteYellow Is Nothing Then
                                    ReDim Preserve IconsLiteYellow(0)
                                Else
                                    ' Example: with two icons from an earlier call, the first
                                    ' bitmap found here makes IconsLiteYellow length 3 and is
                                    ' written at index 2.
                                    ReDim Preserve IconsLiteYellow(IconsLiteYellow.Length)
                                End If

                                IconsLiteYellow(IconsLiteYellow.Length - 1).Icon = bMap
                                IconsLiteYellow(IconsLiteYellow.Length - 1).Name = F4Resources.GetResourceID(x)
                            End If
                        End If
                    Catch ex As Exception
                        'hmmmm no worries
                    End Try

                Next
            End If

        End If
    End Sub

    ''' <summary>
    ''' Loads the squadron patch bundle patches.idx (the same two places as LoadIconBrown) into
    ''' PatchresourceBundleReader and names PatchList(i) by the resource ID of resource i.
    ''' </summary>
    Private Sub LoadPatches()

        ' Uses the same blnLoaded gate and the same artdir-then-strFalconDir lookup as the icon
        ' loaders, here for patches.idx.
        If blnLoaded Then

            Dim strC As String = artdir
            If Mid(strC, strC.Length, 1) <> "\" Then strC = strC & "\"

            Dim strIdx As String = strC & "resource\patches.idx"

            If Not File.Exists(strIdx) Then
                strIdx = strFalconDir & "\data\art\resource\patches.idx"
            End If

            If File.Exists(strIdx) Then
                ' Unlike the icon loaders, the reader is stored in a field and replaced on every
                ' call, so the loaded bundle stays available after this method, indexed the same
                ' way as PatchList.
                PatchresourceBundleReader = New F4ResourceBundleReader
                PatchresourceBundleReader.Load(strIdx)

                ' Sized to every resource, bitmap or not, and without Preserve, so earlier entries
                ' are discarded and PatchList(x) matches resource x. Example: 5 resources give
                ' PatchList(0) to PatchList(4); 0 resources give ReDim PatchList(-1), an empty
                ' array, and the loop below does not run.
                ReDim PatchList(PatchresourceBundleReader.NumResources - 1)
                For x As Integer = 0 To PatchList.Length - 1
                    ' Only pName is set here, straight from the reader's resource ID for the same
                    ' index. There is no bitmap filtering and no Try, so an exception from
                    ' GetResourceID propagates to the caller.
                    PatchList(x).pName = PatchresourceBundleReader.GetResourceID(x)
                Next
            End If

        End If
    End Sub

#End Region

End Class

End Namespace
