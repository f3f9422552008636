Imports System.IO

Partial Public Class FlowmeterSettings

#Region " Flowmeter Data Units Settings "

    ''' <summary>
    ''' Records the chosen totals unit as one empty marker file in the state folder. Only the file's
    ''' existence is ever checked, never its contents. Every marker except the one for pEntryUnits
    ''' is removed, so at most one lasttotal_*.inf remains afterwards.
    ''' </summary>
    Public Shared Sub UserTotalUnits_ChangeINFFile(ByVal pEntryUnits As FlowUnits_Volume)

        ' This is a fixed absolute path shared by all the unit readers and writers in this region.
        ' Markers are only valid when every method uses the same folder and file names.
        Dim UnitsINFFileDirectoryStr As String = "D:\Flowmeter\state"
        ' Building the DirectoryInfo does not require the folder to exist. The disk is first
        ' consulted when Exists is read below, so an absent folder is detected there rather than
        ' here.
        Dim UnitsINFFileDirectory As New DirectoryInfo(UnitsINFFileDirectoryStr)

        ' There are fourteen handles, and each is tied to exactly one FlowUnits_Volume member by
        ' its own delete test and create test. Adding or renaming a unit means changing the
        ' handle, its file name, its delete test and its create test together, or the marker for
        ' that unit is never kept or never cleared.
        Dim VoLUSGiNFFile, VoLLitersINFFile, VoLMGalINFFile, VoLCuFtINFFile, VoLCuMINFFile, VoLAcFtINFFile, VoLOilBINFFile, VoLLiqBINFFile, VoLFeetINFFile, VOLMetersINFFile, VoLLBSINFFile, VoLKGINFFile, _
            VoLUKGalINFFile, VoLUKMGalINFFile As FileInfo
        ' Each stream variable only holds the FileStream returned by Create long enough to dispose
        ' it. None is read afterwards, and the only ones ever assigned are for markers whose
        ' create test matches pEntryUnits.
        Dim VoLUSGifs, VoLLitersfs1, VoLMGalfs, VoLCuFtfs, VoLCuMfs, VoLAcFtfs, VoLOilBfs, VoLLiqBfs, VoLFeetfs, VoLMetersfs, VoLLbsfs, VoLKgsfs, VoLUKGalfs, VoLUKMGalfs As FileStream


        ' If the folder is missing, the method does nothing and raises no error. It never creates
        ' the folder, so the choice is silently not stored.
        If UnitsINFFileDirectory.Exists Then

            ' Each name is the folder's FullName joined to a fixed file name. The suffix after
            ' lasttotal_ is the only thing that tells the units apart, so these fourteen strings
            ' must stay distinct. If two were equal, one unit's delete test would remove the other
            ' unit's marker.
            VoLUSGiNFFile = New FileInfo(Path.Combine(UnitsINFFileDirectory.FullName, "lasttotal_USG.inf"))
            VoLLitersINFFile = New FileInfo(Path.Combine(UnitsINFFileDirectory.FullName, "lasttotal_L.inf"))
            ' The MGallons member is paired with lasttotal_USMG.inf. The link between a member and
            ' its file exists only through the tests that use this handle.
            VoLMGalINFFile = New FileInfo(Path.Combine(UnitsINFFileDirectory.FullName, "lasttotal_USMG.inf"))
            VoLCuFtINFFile = New FileInfo(Path.Combine(UnitsINFFileDirectory.FullName, "lasttotal_FT3.inf"))
            VoLCuMINFFile = New FileInfo(Path.Combine(UnitsINFFileDirectory.FullName, "lasttotal_M3.inf"))
            VoLAcFtINFFile = New FileInfo(Path.Combine(UnitsINFFileDirectory.FullName, "lasttotal_AFT.inf"))
            VoLOilBINFFile = New FileInfo(Path.Combine(UnitsINFFileDirectory.FullName, "lasttotal_OBL.inf"))
            VoLLiqBINFFile = New FileInfo(Path.Combine(UnitsINFFileDirectory.FullName, "lasttotal_LBL.inf"))
            VoLFeetINFFile = New FileInfo(Path.Combine(UnitsINFFileDirectory.FullName, "lasttotal_FT.inf"))
            VOLMetersINFFile = New FileInfo(Path.Combine(UnitsINFFileDirectory.FullName, "lasttotal_M.inf"))
            VoLLBSINFFile = New FileInfo(Path.Combine(UnitsINFFileDirectory.FullName, "lasttotal_LBS.inf"))
            VoLKGINFFile = New FileInfo(Path.Combine(UnitsINFFileDirectory.FullName, "lasttotal_KG.inf"))
            ' The UK markers differ from lasttotal_USG.inf and lasttotal_USMG.inf only by their
            ' leading letters. A typo in either pair would make two units share one file.
            VoLUKGalINFFile = New FileInfo(Path.Combine(UnitsINFFileDirectory.FullName, "lasttotal_UKG.inf"))
            VoLUKMGalINFFile = New FileInfo(Path.Combine(UnitsINFFileDirectory.FullName, "lasttotal_UKMG.inf"))

            ' VB's And does not short-circuit, so Exists is read for every marker even when the
            ' unit matches. The delete pass runs completely before any create. This lets a switch
            ' from one unit to another leave only the new marker.
            If VoLUSGiNFFile.Exists And Not pEntryUnits = FlowUnits_Volume.FlowUnitsVolume_USGallons Then
                ' When pEntryUnits is USGallons this delete is skipped, so an existing
                ' lasttotal_USG.inf stays. Delete can throw if the file is in use or access is
                ' denied. That exception leaves the method with the earlier markers already
                ' removed and the later ones not yet examined.
                VoLUSGiNFFile.Delete()
            End If
            If VoLLitersINFFile.Exists And Not pEntryUnits = FlowUnits_Volume.FlowUnitsVolume_Liters Then
                ' Example: the last saved unit was Liters and pEntryUnits is now CubicMeters. This
                ' test sees lasttotal_L.inf present and a non-matching unit, so it deletes it. The
                ' CubicMeters test further down is skipped, and the create pass then makes
                ' lasttotal_M3.inf.
                VoLLitersINFFile.Delete()
            End If
            If VoLMGalINFFile.Exists And Not pEntryUnits = FlowUnits_Volume.FlowUnitsVolume_MGallons Then
                ' lasttotal_USMG.inf is kept only for MGallons. Every other value, including
                ' USGallons, removes it.
                VoLMGalINFFile.Delete()
            End If
            If VoLCuFtINFFile.Exists And Not pEntryUnits = FlowUnits_Volume.FlowUnitsVolume_CubicFeet Then
                ' The cubic-feet marker is lasttotal_FT3.inf. Its test compares only against
                ' CubicFeet, so choosing Feet deletes this file and keeps lasttotal_FT.inf.
                VoLCuFtINFFile.Delete()
            End If
            If VoLCuMINFFile.Exists And Not pEntryUnits = FlowUnits_Volume.FlowUnitsVolume_CubicMeters Then
                VoLCuMINFFile.Delete()
            End If
            If VoLAcFtINFFile.Exists And Not pEntryUnits = FlowUnits_Volume.FlowUnitsVolume_AcreFeet Then
                ' The acre-feet marker is compared only with AcreFeet. Its name shares no suffix
                ' with the other markers, so no other unit can keep it alive.
                VoLAcFtINFFile.Delete()
            End If
            If VoLOilBINFFile.Exists And Not pEntryUnits = FlowUnits_Volume.FlowUnitsVolume_OilBarrel Then
                ' The oil-barrel and liquid-barrel markers (OBL, LBL) are separate files. Choosing
                ' one barrel unit deletes the other's marker.
                VoLOilBINFFile.Delete()
            End If
            If VoLLiqBINFFile.Exists And Not pEntryUnits = FlowUnits_Volume.FlowUnitsVolume_LiqBarrel Then
                VoLLiqBINFFile.Delete()
            End If
            If VoLFeetINFFile.Exists And Not pEntryUnits = FlowUnits_Volume.FlowUnitsVolume_Feet Then
                ' Example: pEntryUnits is CubicFeet and both lasttotal_FT.inf and
                ' lasttotal_FT3.inf exist. This test deletes lasttotal_FT.inf because the unit is
                ' not Feet. The earlier CubicFeet test left lasttotal_FT3.inf alone, so it is the
                ' one that remains.
                VoLFeetINFFile.Delete()
            End If
            If VOLMetersINFFile.Exists And Not pEntryUnits = FlowUnits_Volume.FlowUnitsVolume_Meters Then
                ' The meters marker (lasttotal_M.inf) is distinct from the cubic-meters marker
                ' (lasttotal_M3.inf). Each is tested against its own member only.
                VOLMetersINFFile.Delete()
            End If
            If VoLLBSINFFile.Exists And Not pEntryUnits = FlowUnits_Volume.FlowUnitsVolume_Pounds Then
                ' The mass units (Pounds, KiloGrams) go through exactly the same delete rule as
                ' the volume units. This method does not separate them from the others, so any new
                ' selection removes them.
                VoLLBSINFFile.Delete()
            End If
            If VoLKGINFFile.Exists And Not pEntryUnits = FlowUnits_Volume.FlowUnitsVolume_KiloGrams Then
                VoLKGINFFile.Delete()
            End If
            If VoLUKGalINFFile.Exists And Not pEntryUnits = FlowUnits_Volume.FlowUnitsVolume_UKGallons Then
                ' The last two tests cover the UK units. After this point the delete pass is
                ' complete, and only the marker for pEntryUnits, if it already existed, can still
                ' be present.
                VoLUKGalINFFile.Delete()
            End If
            If VoLUKMGalINFFile.Exists And Not pEntryUnits = FlowUnits_Volume.FlowUnitsVolume_UKMGallons Then
                VoLUKMGalINFFile.Delete()
            End If

            ' The body runs only for the selected unit, and the delete pass never touches that
            ' unit's marker. Delete and create therefore never act on the same file. If
            ' pEntryUnits matches none of the fourteen members, every marker is removed and none
            ' is created.
            If Not VoLUSGiNFFile.Exists And pEntryUnits = FlowUnits_Volume.FlowUnitsVolume_USGallons Then
                ' FileInfo.Create returns an open FileStream. It is disposed at once so the file
                ' is not left open and locked, and the marker stays zero bytes.
                VoLUSGifs = VoLUSGiNFFile.Create()
                ' Releasing the handle here also matters for the next call. A later unit change
                ' must Delete this file in its delete pass, and a stream still open would make
                ' that Delete fail and throw.
                VoLUSGifs.Dispose()
            End If
            If Not VoLLitersINFFile.Exists And pEntryUnits = FlowUnits_Volume.FlowUnitsVolume_Liters Then
                ' The remaining create blocks repeat this pattern. A block runs only when its
                ' member equals pEntryUnits and its marker is absent, so calling again with the
                ' same unit creates nothing and leaves the existing marker untouched.
                VoLLitersfs1 = VoLLitersINFFile.Create()
                VoLLitersfs1.Dispose()
            End If
            If Not VoLMGalINFFile.Exists And pEntryUnits = FlowUnits_Volume.FlowUnitsVolume_MGallons Then
                VoLMGalfs = VoLMGalINFFile.Create()
                VoLMGalfs.Dispose()
            End If
            If Not VoLCuFtINFFile.Exists And pEntryUnits = FlowUnits_Volume.FlowUnitsVolume_CubicFeet Then
                VoLCuFtfs = VoLCuFtINFFile.Create()
                VoLCuFtfs.Dispose()
            End If
            If Not VoLCuMINFFile.Exists And pEntryUnits = FlowUnits_Volume.FlowUnitsVolume_CubicMeters Then
                ' Continuing the Liters to CubicMeters example: the delete pass removed
                ' lasttotal_L.inf, and this test finds lasttotal_M3.inf absent. It creates the
                ' file, which is then the only lasttotal_ marker in the folder.
                VoLCuMfs = VoLCuMINFFile.Create()
                VoLCuMfs.Dispose()
            End If
            If Not VoLAcFtINFFile.Exists And pEntryUnits = FlowUnits_Volume.FlowUnitsVolume_AcreFeet Then
                VoLAcFtfs = VoLAcFtINFFile.Create()
                VoLAcFtfs.Dispose()
            End If
            If Not VoLOilBINFFile.Exists And pEntryUnits = FlowUnits_Volume.FlowUnitsVolume_OilBarrel Then
                VoLOilBfs = VoLOilBINFFile.Create()
                VoLOilBfs.Dispose()
            End If
            If Not VoLLiqBINFFile.Exists And pEntryUnits = FlowUnits_Volume.FlowUnitsVolume_LiqBarrel Then
                VoLLiqBfs = VoLLiqBINFFile.Create()
                VoLLiqBfs.Dispose()
            End If
            If Not VoLFeetINFFile.Exists And pEntryUnits = FlowUnits_Volume.FlowUnitsVolume_Feet Then
                ' Feet creates lasttotal_FT.inf, not lasttotal_FT3.inf. The two are kept apart
                ' only by the member each test compares against.
                VoLFeetfs = VoLFeetINFFile.Create()
                VoLFeetfs.Dispose()
            End If
            If Not VOLMetersINFFile.Exists And pEntryUnits = FlowUnits_Volume.FlowUnitsVolume_Meters Then
                VoLMetersfs = VOLMetersINFFile.Create()
                VoLMetersfs.Dispose()
            End If
            If Not VoLLBSINFFile.Exists And pEntryUnits = FlowUnits_Volume.FlowUnitsVolume_Pounds Then
                ' Choosing Pounds creates lasttotal_LBS.inf. The delete pass has already removed
                ' any volume or KiloGrams marker.
                VoLLbsfs = VoLLBSINFFile.Create()
                VoLLbsfs.Dispose()
            End If
            If Not VoLKGINFFile.Exists And pEntryUnits = FlowUnits_Volume.FlowUnitsVolume_KiloGrams Then
                VoLKgsfs = VoLKGINFFile.Create()
                VoLKgsfs.Dispose()
            End If
            If Not VoLUKGalINFFile.Exists And pEntryUnits = FlowUnits_Volume.FlowUnitsVolume_UKGallons Then
                VoLUKGalfs = VoLUKGalINFFile.Create()
                VoLUKGalfs.Dispose()
            End If
            If Not VoLUKMGalINFFile.Exists And pEntryUnits = FlowUnits_Volume.FlowUnitsVolume_UKMGallons Then
                ' This is the last create test. If pEntryUnits matched none of the fourteen
                ' members, no block here has run and the folder holds no lasttotal_ marker.
                VoLUKMGalfs = VoLUKMGalINFFile.Create()
                VoLUKMGalfs.Dispose()
            End If

        End If

    End Sub

    ''' <summary>
    ''' Instance entry point for the Shared totals writer. It adds no checks of its own, so a
    ''' missing folder or an unmatched value behaves exactly as the writer handles it.
    ''' </summary>
    Public Sub UserLastTotalUnits_Change(ByVal pEntryUnits As SettingsUnits_EntryType)

        ' The argument is declared as SettingsUnits_EntryType but the writer takes
        ' FlowUnits_Volume. The value the writer compares is whatever that conversion yields.
        UserTotalUnits_ChangeINFFile(pEntryUnits)

    End Sub

    ''' <summary>
    ''' Reads back the stored power unit and repairs the folder so that exactly one lastpower_*.inf
    ''' marker survives. Markers are tested in a fixed order (W, kW, MW, BTUpHr, MBTUpHr, MMBTUpHr,
    ''' kJpHr, MJpHr), and the first one found wins.
    ''' </summary>
    Public Function FindSavedUserPowerUnits() As RFIbus_PowerUnits

        ' This is the result whenever the folder does not exist. In that case nothing is read or
        ' written.
        Dim PowerUnitsTemp As RFIbus_PowerUnits = RFIbus_PowerUnits.PowerUnits_Watts
        ' The folder path is repeated as a literal in every reader and writer here. The reader
        ' must name the same folder as UserPowerUnits_ChangeINFFile, or it never sees the saved
        ' marker and falls through to creating lastpower_W.inf.
        Dim UnitsINFFileDirectoryStr As String = "D:\Flowmeter\state"
        Dim UnitsINFFileDirectory As New DirectoryInfo(UnitsINFFileDirectoryStr)
        ' There are eight handles, one per lastpower_ marker, declared in the same order in which
        ' the nested tests below check them.
        Dim UserPowerW, UserPowerkW, UserPowerMW, UserPowerBTUpHr, UserPowerMBTUpHr, UserPowerMMBTUpHr, UserPowerkJpHr, UserPowerMJpHr As FileInfo
        ' A single stream is enough, because the only file this reader ever creates is
        ' lastpower_W.inf, in the branch where no marker exists.
        Dim UserPowerWStream As FileStream

        ' A missing folder is not created here. Callers get watts, and every later call gets watts
        ' again until the folder exists.
        If UnitsINFFileDirectory.Exists Then

            ' These names must match the writer's exactly. A mismatch in one name would make that
            ' unit's saved choice invisible here and deleted by whichever unit the reader picks
            ' instead.
            UserPowerW = New FileInfo(Path.Combine(UnitsINFFileDirectory.FullName, "lastpower_W.inf"))
            UserPowerkW = New FileInfo(Path.Combine(UnitsINFFileDirectory.FullName, "lastpower_kW.inf"))
            UserPowerMW = New FileInfo(Path.Combine(UnitsINFFileDirectory.FullName, "lastpower_MW.inf"))
            UserPowerBTUpHr = New FileInfo(Path.Combine(UnitsINFFileDirectory.FullName, "lastpower_BTUpHr.inf"))
            UserPowerMBTUpHr = New FileInfo(Path.Combine(UnitsINFFileDirectory.FullName, "lastpower_MBTUpHr.inf"))
            UserPowerMMBTUpHr = New FileInfo(Path.Combine(UnitsINFFileDirectory.FullName, "lastpower_MMBTUpHr.inf"))
            UserPowerkJpHr = New FileInfo(Path.Combine(UnitsINFFileDirectory.FullName, "lastpower_kJpHr.inf"))
            UserPowerMJpHr = New FileInfo(Path.Combine(UnitsINFFileDirectory.FullName, "lastpower_MJpHr.inf"))

            ' Example: if both lastpower_kW.inf and lastpower_BTUpHr.inf exist, the kW test comes
            ' first. The method returns PowerUnits_kW and deletes the BTUpHr marker. Duplicate
            ' markers therefore collapse to the earliest one in the order above.
            If UserPowerW.Exists Then ' Watts
                ' The watts marker beats every other marker. If lastpower_W.inf exists, all seven
                ' others are removed, whatever else had been saved.
                PowerUnitsTemp = RFIbus_PowerUnits.PowerUnits_Watts

                ' Each losing marker is deleted only after an Exists check. Any IOException or
                ' UnauthorizedAccessException from Delete is not caught here and reaches the
                ' caller.
                If UserPowerkW.Exists Then
                    ' Example: if lastpower_W.inf and lastpower_kW.inf both exist, this deletes
                    ' the kW file. The next call still returns watts but finds nothing left to
                    ' delete.
                    UserPowerkW.Delete()
                End If
                If UserPowerMW.Exists Then
                    UserPowerMW.Delete()
                End If
                If UserPowerBTUpHr.Exists Then
                    UserPowerBTUpHr.Delete()
                End If
                If UserPowerMBTUpHr.Exists Then
                    UserPowerMBTUpHr.Delete()
                End If
                If UserPowerMMBTUpHr.Exists Then
                    UserPowerMMBTUpHr.Delete()
                End If
                If UserPowerkJpHr.Exists Then
                    UserPowerkJpHr.Delete()
                End If
                If UserPowerMJpHr.Exists Then
                    UserPowerMJpHr.Delete()
                End If

            Else
                ' This is reached only when the watts marker is absent. Each Else level means
                ' every earlier unit in the order had no marker.
                If UserPowerkW.Exists Then ' kW
                    ' This branch is entered only when lastpower_W.inf was absent at the first
                    ' test. The watts check below is kept so that every branch removes all markers
                    ' except its own.
                    PowerUnitsTemp = RFIbus_PowerUnits.PowerUnits_kW

                    If UserPowerW.Exists Then
                        UserPowerW.Delete()
                    End If
                    If UserPowerMW.Exists Then
                        UserPowerMW.Delete()
                    End If
                    If UserPowerBTUpHr.Exists Then
                        UserPowerBTUpHr.Delete()
                    End If
                    If UserPowerMBTUpHr.Exists Then
                        UserPowerMBTUpHr.Delete()
                    End If
                    If UserPowerMMBTUpHr.Exists Then
                        UserPowerMMBTUpHr.Delete()
                    End If
                    If UserPowerkJpHr.Exists Then
                        UserPowerkJpHr.Delete()
                    End If
                    If UserPowerMJpHr.Exists Then
                        UserPowerMJpHr.Delete()
                    End If

                Else
                    If UserPowerMW.Exists Then 'MW
                        ' MW is third in the order and is returned only when neither the W nor the
                        ' kW marker exists. Any later-order markers still present are removed
                        ' below.
                        PowerUnitsTemp = RFIbus_PowerUnits.PowerUnits_MW

                        If UserPowerW.Exists Then
                            UserPowerW.Delete()
                        End If
                        If UserPowerkW.Exists Then
                            UserPowerkW.Delete()
                        End If
                        If UserPowerBTUpHr.Exists Then
                            UserPowerBTUpHr.Delete()
                        End If
                        If UserPowerMBTUpHr.Exists Then
                            UserPowerMBTUpHr.Delete()
                        End If
                        If UserPowerMMBTUpHr.Exists Then
                            UserPowerMMBTUpHr.Delete()
                        End If
                        If UserPowerkJpHr.Exists Then
                            UserPowerkJpHr.Delete()
                        End If
                        If UserPowerMJpHr.Exists Then
                            UserPowerMJpHr.Delete()
                        End If

                    Else
                        If UserPowerBTUpHr.Exists Then 'PowerUnits_BTUperHr
                            ' BTU per hour is fourth. Reaching it means the W, kW and MW markers
                            ' were all absent, so in practice only the four later markers can be
                            ' deleted here.
                            PowerUnitsTemp = RFIbus_PowerUnits.PowerUnits_BTUperHr

                            If UserPowerW.Exists Then
                                UserPowerW.Delete()
                            End If
                            If UserPowerkW.Exists Then
                                UserPowerkW.Delete()
                            End If
                            If UserPowerMW.Exists Then
                                UserPowerMW.Delete()
                            End If
                            If UserPowerMBTUpHr.Exists Then
                                UserPowerMBTUpHr.Delete()
                            End If
                            If UserPowerMMBTUpHr.Exists Then
                                UserPowerMMBTUpHr.Delete()
                            End If
                            If UserPowerkJpHr.Exists Then
                                UserPowerkJpHr.Delete()
                            End If
                            If UserPowerMJpHr.Exists Then
                                UserPowerMJpHr.Delete()
                            End If

                        Else
                            If UserPowerMBTUpHr.Exists Then 'PowerUnits_MBTUperHr
                                ' MBTU per hour is fifth and is chosen only when the four earlier
                                ' markers are missing.
                                PowerUnitsTemp = RFIbus_PowerUnits.PowerUnits_MBTUperHr

                                If UserPowerW.Exists Then
                                    UserPowerW.Delete()
                                End If
                                If UserPowerkW.Exists Then
                                    UserPowerkW.Delete()
                                End If
                                If UserPowerMW.Exists Then
                                    UserPowerMW.Delete()
                                End If
                                If UserPowerBTUpHr.Exists Then
                                    UserPowerBTUpHr.Delete()
                                End If
                                If UserPowerMMBTUpHr.Exists Then
                                    UserPowerMMBTUpHr.Delete()
                                End If
                                If UserPowerkJpHr.Exists Then
                                    UserPowerkJpHr.Delete()
                                End If
                                If UserPowerMJpHr.Exists Then
                                    UserPowerMJpHr.Delete()
                                End If

                            Else
                                If UserPowerMMBTUpHr.Exists Then 'PowerUnits_MMBTUperHr
                                    ' MMBTU per hour is sixth. It deletes both the earlier markers
                                    ' and the two kJ and MJ markers that follow it.
                                    PowerUnitsTemp = RFIbus_PowerUnits.PowerUnits_MMBTUperHr

                                    If UserPowerW.Exists Then
                                        UserPowerW.Delete()
                                    End If
                                    If UserPowerkW.Exists Then
                                        UserPowerkW.Delete()
                                    End If
                                    If UserPowerMW.Exists Then
                                        UserPowerMW.Delete()
                                    End If
                                    If UserPowerBTUpHr.Exists Then
                                        UserPowerBTUpHr.Delete()
                                    End If
                                    If UserPowerMBTUpHr.Exists Then
                                        UserPowerMBTUpHr.Delete()
                                    End If
                                    If UserPowerkJpHr.Exists Then
                                        UserPowerkJpHr.Delete()
                                    End If
                                    If UserPowerMJpHr.Exists Then
                                        UserPowerMJpHr.Delete()
                                    End If

                                Else
                                    If UserPowerkJpHr.Exists Then
                                        ' The kJ-per-hour marker is seventh. It is returned only
                                        ' when the six earlier markers are all absent, so the
                                        ' MJ-per-hour marker is the only one that can still be
                                        ' deleted.
                                        PowerUnitsTemp = RFIbus_PowerUnits.PowerUnits_kJperHr

                                        If UserPowerW.Exists Then
                                            UserPowerW.Delete()
                                        End If
                                        If UserPowerkW.Exists Then
                                            UserPowerkW.Delete()
                                        End If
                                        If UserPowerMW.Exists Then
                                            UserPowerMW.Delete()
                                        End If
                                        If UserPowerBTUpHr.Exists Then
                                            UserPowerBTUpHr.Delete()
                                        End If
                                        If UserPowerMBTUpHr.Exists Then
                                            UserPowerMBTUpHr.Delete()
                                        End If
                                        If UserPowerMMBTUpHr.Exists Then
                                            UserPowerMMBTUpHr.Delete()
                                        End If
                                        If UserPowerMJpHr.Exists Then
                                            UserPowerMJpHr.Delete()
                                        End If

                                    Else
                                        If UserPowerMJpHr.Exists Then
                                            ' MJ per hour is last in the order. It wins only when
                                            ' the other seven are all absent, so its clean-up
                                            ' checks find nothing unless a file appeared during
                                            ' the call.
                                            PowerUnitsTemp = RFIbus_PowerUnits.PowerUnits_MJperHr

                                            If UserPowerW.Exists Then
                                                UserPowerW.Delete()
                                            End If
                                            If UserPowerkW.Exists Then
                                                UserPowerkW.Delete()
                                            End If
                                            If UserPowerMW.Exists Then
                                                UserPowerMW.Delete()
                                            End If
                                            If UserPowerBTUpHr.Exists Then
                                                UserPowerBTUpHr.Delete()
                                            End If
                                            If UserPowerMBTUpHr.Exists Then
                                                UserPowerMBTUpHr.Delete()
                                            End If
                                            If UserPowerMMBTUpHr.Exists Then
                                                UserPowerMMBTUpHr.Delete()
                                            End If
                                            If UserPowerkJpHr.Exists Then
                                                UserPowerkJpHr.Delete()
                                            End If

                                        Else
                                            ' No marker was found at all, so watts is both
                                            ' returned and written back. The next call then takes
                                            ' the first branch instead of falling through again.
                                            PowerUnitsTemp = RFIbus_PowerUnits.PowerUnits_Watts 'Watts is default
                                            ' The stream is disposed immediately so the new
                                            ' zero-byte marker is not held open.
                                            UserPowerWStream = UserPowerW.Create
                                            ' From here on lastpower_W.inf exists, so the next
                                            ' call returns watts from the first branch and writes
                                            ' nothing. If Create throws, the exception leaves the
                                            ' method and no value is returned.
                                            UserPowerWStream.Dispose()

                                        End If
                                    End If
                                End If
                            End If
                        End If
                    End If
                End If
            End If

        Else

        End If

        ' The return value always names exactly one unit. The folder does not determine which
        ' value is returned when it is absent.
        Return PowerUnitsTemp

    End Function

    ''' <summary>
    ''' Writes the power-unit marker. Each of the eight lastpower_*.inf files is paired with one
    ''' FlowUnits_Rate value. It is deleted when the argument differs and created when it matches,
    ''' so at most one marker remains.
    ''' </summary>
    Public Shared Sub UserPowerUnits_ChangeINFFile(ByVal pUserPowerUnits As FlowUnits_Rate)

        ' This is the same folder literal as in FindSavedUserPowerUnits. Changing it in only one
        ' method would make writes and reads go to different folders.
        Dim UnitsINFFileDirectoryStr As String = "D:\Flowmeter\state"
        Dim UnitsINFFileDirectory As New DirectoryInfo(UnitsINFFileDirectoryStr)

        Dim UserPowerW, UserPowerkW, UserPowerMW, UserPowerBTUpHr, UserPowerMBTUpHr, UserPowerMMBTUpHr, UserPowerkJpHr, UserPowerMJpHr As FileInfo
        ' There are eight stream variables, one per marker, but only the one for the marker paired
        ' with pUserPowerUnits can be assigned in a call.
        Dim UserPowerWStream, UserPowerkWStream, UserPowerMWStream, UserPowerBTUpHrStream, UserPowerMBTUpHrStream, UserPowerMMBTUpHrStream, UserPowerkJpHrStream, UserPowerMJpHrStream As FileStream

        ' Without the folder, no marker is written and the old state, if any, is left as it was.
        If UnitsINFFileDirectory.Exists Then

            ' Below, the eight files are paired with FlowUnits_Rate members in this order: W with
            ' Second, kW with Minute, MW with Hour, BTUpHr with Day, MBTUpHr with endoflist,
            ' MMBTUpHr with MegaBTUperHr, kJpHr with kJperHr, and MJpHr with MJperHr. The reader
            ' maps the same files to RFIbus_PowerUnits members.
            UserPowerW = New FileInfo(Path.Combine(UnitsINFFileDirectory.FullName, "lastpower_W.inf"))
            UserPowerkW = New FileInfo(Path.Combine(UnitsINFFileDirectory.FullName, "lastpower_kW.inf"))
            UserPowerMW = New FileInfo(Path.Combine(UnitsINFFileDirectory.FullName, "lastpower_MW.inf"))
            UserPowerBTUpHr = New FileInfo(Path.Combine(UnitsINFFileDirectory.FullName, "lastpower_BTUpHr.inf"))
            UserPowerMBTUpHr = New FileInfo(Path.Combine(UnitsINFFileDirectory.FullName, "lastpower_MBTUpHr.inf"))
            UserPowerMMBTUpHr = New FileInfo(Path.Combine(UnitsINFFileDirectory.FullName, "lastpower_MMBTUpHr.inf"))
            UserPowerkJpHr = New FileInfo(Path.Combine(UnitsINFFileDirectory.FullName, "lastpower_kJpHr.inf"))
            UserPowerMJpHr = New FileInfo(Path.Combine(UnitsINFFileDirectory.FullName, "lastpower_MJpHr.inf"))

            ' The pairs are handled one file at a time, with delete then create. The create test
            ' applies only to the matching value, which the delete test skips, so no file is
            ' deleted and recreated in the same call.
            If UserPowerW.Exists And Not pUserPowerUnits = FlowUnits_Rate.FlowUnitsRate_Second Then
                ' Example: the argument is FlowUnitsRate_Hour and lastpower_W.inf exists. This
                ' deletes the W marker, the kW pair does nothing, and the MW pair creates
                ' lastpower_MW.inf if it is missing. The next FindSavedUserPowerUnits returns
                ' PowerUnits_MW.
                UserPowerW.Delete()
            End If
            ' A value matching none of the eight pairs deletes every marker. The next
            ' FindSavedUserPowerUnits then finds nothing, creates lastpower_W.inf and reports
            ' watts.
            If Not UserPowerW.Exists And pUserPowerUnits = FlowUnits_Rate.FlowUnitsRate_Second Then
                ' This is created only for FlowUnitsRate_Second. Because the reader tests W first,
                ' this argument makes it return PowerUnits_Watts and delete any other marker.
                UserPowerWStream = UserPowerW.Create
                UserPowerWStream.Dispose()
            End If

            ' lastpower_kW.inf survives only for FlowUnitsRate_Minute, and the reader then returns
            ' PowerUnits_kW.
            If UserPowerkW.Exists And Not pUserPowerUnits = FlowUnits_Rate.FlowUnitsRate_Minute Then
                UserPowerkW.Delete()
            End If
            If Not UserPowerkW.Exists And pUserPowerUnits = FlowUnits_Rate.FlowUnitsRate_Minute Then
                UserPowerkWStream = UserPowerkW.Create
                UserPowerkWStream.Dispose()
            End If

            ' lastpower_MW.inf survives only for FlowUnitsRate_Hour.
            If UserPowerMW.Exists And Not pUserPowerUnits = FlowUnits_Rate.FlowUnitsRate_Hour Then
                UserPowerMW.Delete()
            End If
            If Not UserPowerMW.Exists And pUserPowerUnits = FlowUnits_Rate.FlowUnitsRate_Hour Then
                UserPowerMWStream = UserPowerMW.Create
                UserPowerMWStream.Dispose()
            End If

            ' lastpower_BTUpHr.inf survives only for FlowUnitsRate_Day, and the reader maps that
            ' file to PowerUnits_BTUperHr.
            If UserPowerBTUpHr.Exists And Not pUserPowerUnits = FlowUnits_Rate.FlowUnitsRate_Day Then
                UserPowerBTUpHr.Delete()
            End If
            If Not UserPowerBTUpHr.Exists And pUserPowerUnits = FlowUnits_Rate.FlowUnitsRate_Day Then
                UserPowerBTUpHrStream = UserPowerBTUpHr.Create
                UserPowerBTUpHrStream.Dispose()
            End If

            ' The fifth marker, lastpower_MBTUpHr.inf, is kept or created only for
            ' FlowUnitsRate_endoflist. Every other argument deletes it, and the reader maps this
            ' file to PowerUnits_MBTUperHr.
            If UserPowerMBTUpHr.Exists And Not pUserPowerUnits = FlowUnits_Rate.FlowUnitsRate_endoflist Then
                UserPowerMBTUpHr.Delete()
            End If
            If Not UserPowerMBTUpHr.Exists And pUserPowerUnits = FlowUnits_Rate.FlowUnitsRate_endoflist Then
                UserPowerMBTUpHrStream = UserPowerMBTUpHr.Create
                UserPowerMBTUpHrStream.Dispose()
            End If

            ' lastpower_MMBTUpHr.inf survives only for FlowUnitsRate_MegaBTUperHr.
            If UserPowerMMBTUpHr.Exists And Not pUserPowerUnits = FlowUnits_Rate.FlowUnitsRate_MegaBTUperHr Then
                UserPowerMMBTUpHr.Delete()
            End If
            If Not UserPowerMMBTUpHr.Exists And pUserPowerUnits = FlowUnits_Rate.FlowUnitsRate_MegaBTUperHr Then
                UserPowerMMBTUpHrStream = UserPowerMMBTUpHr.Create
                UserPowerMMBTUpHrStream.Dispose()
            End If

            ' The kJ-per-hour pair matches FlowUnitsRate_kJperHr. A Delete failure here leaves the
            ' earlier pairs already applied and the MJ pair untouched.
            If UserPowerkJpHr.Exists And Not pUserPowerUnits = FlowUnits_Rate.FlowUnitsRate_kJperHr Then
                UserPowerkJpHr.Delete()
            End If
            If Not UserPowerkJpHr.Exists And pUserPowerUnits = FlowUnits_Rate.FlowUnitsRate_kJperHr Then
                UserPowerkJpHrStream = UserPowerkJpHr.Create
                UserPowerkJpHrStream.Dispose()
            End If

            ' This is the last pair. If no member matched, every Exists-and-not test has deleted
            ' its file and no create has run, so the folder holds no lastpower_ marker.
            If UserPowerMJpHr.Exists And Not pUserPowerUnits = FlowUnits_Rate.FlowUnitsRate_MJperHr Then
                UserPowerMJpHr.Delete()
            End If
            If Not UserPowerMJpHr.Exists And pUserPowerUnits = FlowUnits_Rate.FlowUnitsRate_MJperHr Then
                UserPowerMJpHrStream = UserPowerMJpHr.Create
                UserPowerMJpHrStream.Dispose()
            End If

        End If

    End Sub

    ''' <summary>
    ''' Instance entry point for the Shared power writer. It only forwards the value, so the
    ''' FlowUnits_Rate pairing above decides which marker is kept.
    ''' </summary>
    Public Sub UserLastPowerUnits_Change(ByVal pUserPowerUnits As FlowUnits_Rate)

        UserPowerUnits_ChangeINFFile(pUserPowerUnits)


    End Sub

    ''' <summary>
    ''' Reads back the stored energy unit, using the same rules as the power reader. The fixed order
    ''' is BTU, MBTU, MMBTU, TON, kJ, MJ, kWh, MWh. The first marker present wins, and every other
    ''' marker is deleted.
    ''' </summary>
    Public Function FindSavedUserEnergyUnits() As RFIbus_EnergyUnits

        ' BTU is both the fallback and the value returned when the folder is missing. Nothing on
        ' disk is changed in that case.
        Dim EnergyUnitsTemp As RFIbus_EnergyUnits = RFIbus_EnergyUnits.EnergyUnits_BTU
        ' This must be the folder the energy writer uses. Otherwise the reader finds no marker and
        ' writes lastenergy_BTU.inf into its own folder.
        Dim UnitsINFFileDirectoryStr As String = "D:\Flowmeter\state"
        Dim UnitsINFFileDirectory As New DirectoryInfo(UnitsINFFileDirectoryStr)

        ' Eight handles, declared in the order in which the nested tests below check them.
        Dim UserEnergyBTU, UserEnergyMBTU, UserEnergyMMBTU, UserEnergyTON, UserEnergykJ, UserEnergyMJ, UserEnergykWh, UserEnergyMWh As FileInfo
        ' A single stream is enough, since the BTU marker is the only file this reader can create.
        Dim UserEnergyBTUStream As FileStream

        ' Without the folder, no markers are checked or created, and BTU is returned on every
        ' call.
        If UnitsINFFileDirectory.Exists Then

            ' These names are shared character for character with UserEnergyUnits_ChangeINFFile. A
            ' mismatch would hide that unit's saved choice and delete it.
            UserEnergyBTU = New FileInfo(Path.Combine(UnitsINFFileDirectory.FullName, "lastenergy_BTU.inf"))
            UserEnergyMBTU = New FileInfo(Path.Combine(UnitsINFFileDirectory.FullName, "lastenergy_MBTU.inf"))
            UserEnergyMMBTU = New FileInfo(Path.Combine(UnitsINFFileDirectory.FullName, "lastenergy_MMBTU.inf"))
            UserEnergyTON = New FileInfo(Path.Combine(UnitsINFFileDirectory.FullName, "lastenergy_TON.inf"))
            UserEnergykJ = New FileInfo(Path.Combine(UnitsINFFileDirectory.FullName, "lastenergy_kJ.inf"))
            UserEnergyMJ = New FileInfo(Path.Combine(UnitsINFFileDirectory.FullName, "lastenergy_MJ.inf"))
            UserEnergykWh = New FileInfo(Path.Combine(UnitsINFFileDirectory.FullName, "lastenergy_kWh.inf"))
            UserEnergyMWh = New FileInfo(Path.Combine(UnitsINFFileDirectory.FullName, "lastenergy_MWh.inf"))

            ' Example: if lastenergy_MJ.inf and lastenergy_kWh.inf both exist, MJ is tested first.
            ' The method returns EnergyUnits_MJ and removes the kWh marker.
            If UserEnergyBTU.Exists Then
                ' BTU is first in the order, so its marker overrides any other saved energy unit,
                ' and all seven others are deleted below.
                EnergyUnitsTemp = RFIbus_EnergyUnits.EnergyUnits_BTU

                If UserEnergyMBTU.Exists Then
                    UserEnergyMBTU.Delete()
                End If
                If UserEnergyMMBTU.Exists Then
                    UserEnergyMMBTU.Delete()
                End If
                If UserEnergyTON.Exists Then
                    UserEnergyTON.Delete()
                End If
                If UserEnergykJ.Exists Then
                    UserEnergykJ.Delete()
                End If
                If UserEnergyMJ.Exists Then
                    UserEnergyMJ.Delete()
                End If
                If UserEnergykWh.Exists Then
                    UserEnergykWh.Delete()
                End If
                If UserEnergyMWh.Exists Then
                    UserEnergyMWh.Delete()
                End If

            Else
                ' Reached only when lastenergy_BTU.inf was absent. The BTU check below keeps the
                ' pattern of removing every marker except the winner.
                If UserEnergyMBTU.Exists Then 'EnergyUnits_MBTU
                    EnergyUnitsTemp = RFIbus_EnergyUnits.EnergyUnits_MBTU

                    If UserEnergyBTU.Exists Then
                        UserEnergyBTU.Delete()
                    End If
                    If UserEnergyMMBTU.Exists Then
                        UserEnergyMMBTU.Delete()
                    End If
                    If UserEnergyTON.Exists Then
                        UserEnergyTON.Delete()
                    End If
                    If UserEnergykJ.Exists Then
                        UserEnergykJ.Delete()
                    End If
                    If UserEnergyMJ.Exists Then
                        UserEnergyMJ.Delete()
                    End If
                    If UserEnergykWh.Exists Then
                        UserEnergykWh.Delete()
                    End If
                    If UserEnergyMWh.Exists Then
                        UserEnergyMWh.Delete()
                    End If

                Else
                    If UserEnergyMMBTU.Exists Then 'EnergyUnits_MMBTU
                        ' MMBTU is third. It is returned only when neither the BTU nor the MBTU
                        ' marker exists.
                        EnergyUnitsTemp = RFIbus_EnergyUnits.EnergyUnits_MMBTU

                        If UserEnergyBTU.Exists Then
                            UserEnergyBTU.Delete()
                        End If
                        If UserEnergyMBTU.Exists Then
                            UserEnergyMBTU.Delete()
                        End If
                        If UserEnergyTON.Exists Then
                            UserEnergyTON.Delete()
                        End If
                        If UserEnergykJ.Exists Then
                            UserEnergykJ.Delete()
                        End If
                        If UserEnergyMJ.Exists Then
                            UserEnergyMJ.Delete()
                        End If
                        If UserEnergykWh.Exists Then
                            UserEnergykWh.Delete()
                        End If
                        If UserEnergyMWh.Exists Then
                            UserEnergyMWh.Delete()
                        End If

                    Else
                        If UserEnergyTON.Exists Then 'EnergyUnits_TON
                            ' TON is fourth. It beats kJ, MJ, kWh and MWh when several markers are
                            ' present.
                            EnergyUnitsTemp = RFIbus_EnergyUnits.EnergyUnits_TON

                            If UserEnergyBTU.Exists Then
                                UserEnergyBTU.Delete()
                            End If
                            If UserEnergyMBTU.Exists Then
                                UserEnergyMBTU.Delete()
                            End If
                            If UserEnergyMMBTU.Exists Then
                                UserEnergyMMBTU.Delete()
                            End If
                            If UserEnergykJ.Exists Then
                                UserEnergykJ.Delete()
                            End If
                            If UserEnergyMJ.Exists Then
                                UserEnergyMJ.Delete()
                            End If
                            If UserEnergykWh.Exists Then
                                UserEnergykWh.Delete()
                            End If
                            If UserEnergyMWh.Exists Then
                                UserEnergyMWh.Delete()
                            End If

                        Else
                            If UserEnergykJ.Exists Then 'EnergyUnits_kJ
                                ' kJ is fifth. Reaching it means BTU, MBTU, MMBTU and TON were all
                                ' missing.
                                EnergyUnitsTemp = RFIbus_EnergyUnits.EnergyUnits_kJ

                                If UserEnergyBTU.Exists Then
                                    UserEnergyBTU.Delete()
                                End If
                                If UserEnergyMBTU.Exists Then
                                    UserEnergyMBTU.Delete()
                                End If
                                If UserEnergyMMBTU.Exists Then
                                    UserEnergyMMBTU.Delete()
                                End If
                                If UserEnergyTON.Exists Then
                                    UserEnergyTON.Delete()
                                End If
                                If UserEnergyMJ.Exists Then
                                    UserEnergyMJ.Delete()
                                End If
                                If UserEnergykWh.Exists Then
                                    UserEnergykWh.Delete()
                                End If
                                If UserEnergyMWh.Exists Then
                                    UserEnergyMWh.Delete()
                                End If

                            Else
                                If UserEnergyMJ.Exists Then 'EnergyUnits_MJ
                                    ' MJ is sixth, and it wins over the kWh and MWh markers.
                                    EnergyUnitsTemp = RFIbus_EnergyUnits.EnergyUnits_MJ

                                    If UserEnergyBTU.Exists Then
                                        UserEnergyBTU.Delete()
                                    End If
                                    If UserEnergyMBTU.Exists Then
                                        UserEnergyMBTU.Delete()
                                    End If
                                    If UserEnergyMMBTU.Exists Then
                                        UserEnergyMMBTU.Delete()
                                    End If
                                    If UserEnergyTON.Exists Then
                                        UserEnergyTON.Delete()
                                    End If
                                    If UserEnergykJ.Exists Then
                                        UserEnergykJ.Delete()
                                    End If
                                    If UserEnergykWh.Exists Then
                                        UserEnergykWh.Delete()
                                    End If
                                    If UserEnergyMWh.Exists Then
                                        UserEnergyMWh.Delete()
                                    End If

                                Else
                                    ' Exists() with empty parentheses is the same property read as
                                    ' Exists. VB allows the parentheses on a parameterless
                                    ' property.
                                    If UserEnergykWh.Exists() Then 'EnergyUnits_kWh
                                        EnergyUnitsTemp = RFIbus_EnergyUnits.EnergyUnits_kWh

                                        If UserEnergyBTU.Exists Then
                                            UserEnergyBTU.Delete()
                                        End If
                                        If UserEnergyMBTU.Exists Then
                                            UserEnergyMBTU.Delete()
                                        End If
                                        If UserEnergyMMBTU.Exists Then
                                            UserEnergyMMBTU.Delete()
                                        End If
                                        If UserEnergyTON.Exists Then
                                            UserEnergyTON.Delete()
                                        End If
                                        If UserEnergykJ.Exists Then
                                            UserEnergykJ.Delete()
                                        End If
                                        If UserEnergyMJ.Exists Then
                                            UserEnergyMJ.Delete()
                                        End If
                                        If UserEnergyMWh.Exists Then
                                            UserEnergyMWh.Delete()
                                        End If

                                    Else
                                        ' MWh is last in the order. It is returned only when the
                                        ' other seven markers are all absent, so its clean-up
                                        ' finds nothing unless a file appeared during the call.
                                        If UserEnergyMWh.Exists() Then 'EnergyUnits_MWh
                                            EnergyUnitsTemp = RFIbus_EnergyUnits.EnergyUnits_MWh

                                            If UserEnergyBTU.Exists Then
                                                UserEnergyBTU.Delete()
                                            End If
                                            If UserEnergyMBTU.Exists Then
                                                UserEnergyMBTU.Delete()
                                            End If
                                            If UserEnergyMMBTU.Exists Then
                                                UserEnergyMMBTU.Delete()
                                            End If
                                            If UserEnergyTON.Exists Then
                                                UserEnergyTON.Delete()
                                            End If
                                            If UserEnergykJ.Exists Then
                                                UserEnergykJ.Delete()
                                            End If
                                            If UserEnergyMJ.Exists Then
                                                UserEnergyMJ.Delete()
                                            End If
                                            If UserEnergykWh.Exists Then
                                                UserEnergykWh.Delete()
                                            End If
                                        Else
                                            ' With no marker present, BTU is written back so the
                                            ' stored state matches what was returned. Later calls
                                            ' then stop at the first test.
                                            EnergyUnitsTemp = RFIbus_EnergyUnits.EnergyUnits_BTU 'default
                                            ' The stream is disposed at once to release the handle
                                            ' on the empty marker.
                                            UserEnergyBTUStream = UserEnergyBTU.Create
                                            ' After this, lastenergy_BTU.inf exists. If Create
                                            ' throws, the exception leaves the method and BTU is
                                            ' not returned.
                                            UserEnergyBTUStream.Dispose()

                                        End If
                                    End If
                                End If
                            End If
                        End If
                    End If
                End If
            End If

        Else

        End If

        ' Every branch assigns exactly one RFIbus_EnergyUnits member, and the missing-folder path
        ' keeps the initial BTU.
        Return EnergyUnitsTemp

    End Function

    ''' <summary>
    ''' Writes the energy-unit marker directly from an RFIbus_EnergyUnits value, one pair per
    ''' member. This stores the same eight names that FindSavedUserEnergyUnits reads, so a unit
    ''' written here is returned there.
    ''' </summary>
    Public Shared Sub UserEnergyUnits_ChangeINFFile(ByVal pUserEnergyUnits As RFIbus_EnergyUnits)

        ' This is the same literal as in the energy reader. Both must point to one folder for a
        ' written unit to be read back.
        Dim UnitsINFFileDirectoryStr As String = "D:\Flowmeter\state"
        Dim UnitsINFFileDirectory As New DirectoryInfo(UnitsINFFileDirectoryStr)

        Dim UserEnergyBTU, UserEnergyMBTU, UserEnergyMMBTU, UserEnergyTON, UserEnergykJ, UserEnergyMJ, UserEnergykWh, UserEnergyMWh As FileInfo
        ' There is one stream per marker, and only the one paired with the argument is ever
        ' assigned.
        Dim UserEnergyBTUStream, UserEnergyMBTUStream, UserEnergyMMBTUStream, UserEnergyTONStream, UserEnergykJStream, UserEnergyMJStream, UserEnergykWhStream, UserEnergyMWhStream As FileStream

        ' If the folder is missing, nothing is deleted or created, and the reader will go on
        ' returning BTU.
        If UnitsINFFileDirectory.Exists Then

            ' The eight names and their RFIbus_EnergyUnits members match the pairs the reader
            ' tests, so no translation between enum types happens here.
            UserEnergyBTU = New FileInfo(Path.Combine(UnitsINFFileDirectory.FullName, "lastenergy_BTU.inf"))
            UserEnergyMBTU = New FileInfo(Path.Combine(UnitsINFFileDirectory.FullName, "lastenergy_MBTU.inf"))
            UserEnergyMMBTU = New FileInfo(Path.Combine(UnitsINFFileDirectory.FullName, "lastenergy_MMBTU.inf"))
            UserEnergyTON = New FileInfo(Path.Combine(UnitsINFFileDirectory.FullName, "lastenergy_TON.inf"))
            UserEnergykJ = New FileInfo(Path.Combine(UnitsINFFileDirectory.FullName, "lastenergy_kJ.inf"))
            UserEnergyMJ = New FileInfo(Path.Combine(UnitsINFFileDirectory.FullName, "lastenergy_MJ.inf"))
            UserEnergykWh = New FileInfo(Path.Combine(UnitsINFFileDirectory.FullName, "lastenergy_kWh.inf"))
            UserEnergyMWh = New FileInfo(Path.Combine(UnitsINFFileDirectory.FullName, "lastenergy_MWh.inf"))

            ' Delete runs only for markers that do not match the argument. The matching marker is
            ' left in place if it is already there, so repeated calls with the same unit do no
            ' file I/O beyond the Exists checks.
            If UserEnergyBTU.Exists And Not pUserEnergyUnits = RFIbus_EnergyUnits.EnergyUnits_BTU Then
                ' Example: the argument is EnergyUnits_kWh and lastenergy_BTU.inf exists. This
                ' deletes the BTU marker and the kWh pair below creates lastenergy_kWh.inf. The
                ' reader then finds BTU, MBTU, MMBTU, TON, kJ and MJ absent and returns
                ' EnergyUnits_kWh.
                UserEnergyBTU.Delete()
            End If
            ' Only the selected unit's marker can be created. A value outside the eight members
            ' removes all markers, and the next FindSavedUserEnergyUnits then recreates
            ' lastenergy_BTU.inf and returns BTU.
            If Not UserEnergyBTU.Exists And pUserEnergyUnits = RFIbus_EnergyUnits.EnergyUnits_BTU Then
                UserEnergyBTUStream = UserEnergyBTU.Create
                UserEnergyBTUStream.Dispose()
            End If

            ' The MBTU marker is kept only for EnergyUnits_MBTU. Any other argument removes it
            ' before the pairs that follow are processed.
            If UserEnergyMBTU.Exists And Not pUserEnergyUnits = RFIbus_EnergyUnits.EnergyUnits_MBTU Then
                UserEnergyMBTU.Delete()
            End If
            If Not UserEnergyMBTU.Exists And pUserEnergyUnits = RFIbus_EnergyUnits.EnergyUnits_MBTU Then
                UserEnergyMBTUStream = UserEnergyMBTU.Create
                UserEnergyMBTUStream.Dispose()
            End If

            If UserEnergyMMBTU.Exists And Not pUserEnergyUnits = RFIbus_EnergyUnits.EnergyUnits_MMBTU Then
                UserEnergyMMBTU.Delete()
            End If
            If Not UserEnergyMMBTU.Exists And pUserEnergyUnits = RFIbus_EnergyUnits.EnergyUnits_MMBTU Then
                UserEnergyMMBTUStream = UserEnergyMMBTU.Create
                UserEnergyMMBTUStream.Dispose()
            End If

            ' The TON pair works the same way. A Delete failure here stops the method with the BTU
            ' to MMBTU pairs already applied.
            If UserEnergyTON.Exists And Not pUserEnergyUnits = RFIbus_EnergyUnits.EnergyUnits_TON Then
                UserEnergyTON.Delete()
            End If
            If Not UserEnergyTON.Exists And pUserEnergyUnits = RFIbus_EnergyUnits.EnergyUnits_TON Then
                UserEnergyTONStream = UserEnergyTON.Create
                UserEnergyTONStream.Dispose()
            End If

            If UserEnergykJ.Exists And Not pUserEnergyUnits = RFIbus_EnergyUnits.EnergyUnits_kJ Then
                UserEnergykJ.Delete()
            End If
            If Not UserEnergykJ.Exists And pUserEnergyUnits = RFIbus_EnergyUnits.EnergyUnits_kJ Then
                UserEnergykJStream = UserEnergykJ.Create
                UserEnergykJStream.Dispose()
            End If

            ' The MJ marker survives only for EnergyUnits_MJ. If MJ were saved alongside a stray
            ' kWh marker, the reader would still prefer MJ.
            If UserEnergyMJ.Exists And Not pUserEnergyUnits = RFIbus_EnergyUnits.EnergyUnits_MJ Then
                UserEnergyMJ.Delete()
            End If
            If Not UserEnergyMJ.Exists And pUserEnergyUnits = RFIbus_EnergyUnits.EnergyUnits_MJ Then
                UserEnergyMJStream = UserEnergyMJ.Create
                UserEnergyMJStream.Dispose()
            End If

            If UserEnergykWh.Exists And Not pUserEnergyUnits = RFIbus_EnergyUnits.EnergyUnits_kWh Then
                UserEnergykWh.Delete()
            End If
            If Not UserEnergykWh.Exists And pUserEnergyUnits = RFIbus_EnergyUnits.EnergyUnits_kWh Then
                UserEnergykWhStream = UserEnergykWh.Create
                UserEnergykWhStream.Dispose()
            End If

            ' This is the last pair. After it, at most the marker for pUserEnergyUnits remains
            ' among the eight names.
            If UserEnergyMWh.Exists And Not pUserEnergyUnits = RFIbus_EnergyUnits.EnergyUnits_MWh Then
                UserEnergyMWh.Delete()
            End If
            If Not UserEnergyMWh.Exists And pUserEnergyUnits = RFIbus_EnergyUnits.EnergyUnits_MWh Then
                UserEnergyMWhStream = UserEnergyMWh.Create
                UserEnergyMWhStream.Dispose()
            End If

        End If

    End Sub

    ''' <summary>
    ''' Instance entry point that forwards to the Shared writer. Its behaviour, including silently
    ''' doing nothing when the folder is missing, is the writer's.
    ''' </summary>
    Public Sub UserLastEnergyUnits_Change(ByVal pUserEnergyUnits As RFIbus_EnergyUnits)

        ' The value is passed unchanged to the Shared writer, which decides which lastenergy_
        ' marker to keep.
        UserEnergyUnits_ChangeINFFile(pUserEnergyUnits)

    End Sub

#End Region

End Class
