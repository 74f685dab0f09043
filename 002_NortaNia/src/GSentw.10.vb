' GSeagb refreshes the GSentw form's controls from shared settings held mostly in Glvar and from
' form-level fields. The first call applies one of two visual schemes to every panel. GP4linai
' picks the scheme: borders and flat colours, or resource background images with transparent
' controls. It then sets AmSmug to "i", so later calls skip that styling and only refresh content.
' Each call rebuilds the window title and sets texts from the TGS_ strings, then goes through
' panels GSeP2 to GSeP9. For each flag-driven control it first sets a base image and colour and
' then overrides them from its flag, so the order of assignments decides what is finally shown.
Imports OptBrchngn

Partial Public Class GSentw
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Reads Glvar.Gdaot with indexes 1 to 16 and Glvar.Gdabt with indexes 1 and 2, so both arrays
    ''' must already hold those entries. Every colour and image it assigns comes from fields or
    ''' resources that must be loaded before the first call. Calling it again is harmless: it
    ''' rewrites the same properties from the current flag values.
    ''' </summary>
    Public Sub GSeagb()

        'Bereiten Anzeigen auf (Eingabebereich)
        If AmSmug <> "i" Then

            If Glvar.GP4linai <> "a" Then

                'IMMER rein:
                BackColor = VDMHg
                ' Wfb becomes the fore colour for every button in its "i" state for the rest of
                ' this method and for all later calls. Because the styling block runs only once,
                ' Wfb keeps the value chosen here until the block runs again.
                Wfb = Glvar.Vfbr
                GrFld.BorderStyle = BorderStyle.Fixed3D

                ' Each panel's BackgroundImage is cleared in this branch, so if styling runs again
                ' after the image scheme, no resource picture is left behind the flat colour.
                GSeP4.BackgroundImage = Nothing
                GSeP4.BackColor = VDMHg
                GSeP4.BorderStyle = BorderStyle.Fixed3D
                GP4Xl.BorderStyle = BorderStyle.Fixed3D
                GP4Ske.BorderStyle = BorderStyle.Fixed3D
                GP4Fk.BorderStyle = BorderStyle.Fixed3D
                GP4Det.BorderStyle = BorderStyle.Fixed3D
                GP4lin.BorderStyle = BorderStyle.Fixed3D
                GP4res.BorderStyle = BorderStyle.Fixed3D

                GSeP3.BackgroundImage = Nothing
                GSeP3.BackColor = VDMHg
                GSeP3.BorderStyle = BorderStyle.Fixed3D
                GSeGtg.BorderStyle = BorderStyle.Fixed3D
                GP3B6.BorderStyle = BorderStyle.Fixed3D
                GSeGA1.BorderStyle = BorderStyle.Fixed3D
                GSeGB2.BorderStyle = BorderStyle.Fixed3D
                GSeGC3.BorderStyle = BorderStyle.Fixed3D
                GSeGD4.BorderStyle = BorderStyle.Fixed3D

                P3L0.BorderStyle = BorderStyle.None
                P3L0.BackColor = VDMHg
                P3L0.ForeColor = VDMSt

                GSeP2.BackgroundImage = Nothing
                GSeP2.BackColor = VDMHg
                GSeP2.BorderStyle = BorderStyle.Fixed3D
                ' GSeT00 and the GSeD01 to GSeD18 labels are borderless and take the panel colour
                ' VDMHg, so they blend into the panel. The GSeT01 to GSeT18 buttons and GSeTscl
                ' get a 3D border. GSeT00 is styled twice here with identical values.
                GSeT00.BackColor = VDMHg
                GSeT00.ForeColor = VDMSt
                GSeT00.BorderStyle = BorderStyle.None
                GSeT01.BorderStyle = BorderStyle.Fixed3D
                GSeT02.BorderStyle = BorderStyle.Fixed3D
                GSeT03.BorderStyle = BorderStyle.Fixed3D
                GSeT04.BorderStyle = BorderStyle.Fixed3D
                GSeT05.BorderStyle = BorderStyle.Fixed3D
                GSeT06.BorderStyle = BorderStyle.Fixed3D
                GSeT07.BorderStyle = BorderStyle.Fixed3D
                GSeT08.BorderStyle = BorderStyle.Fixed3D
                GSeT09.BorderStyle = BorderStyle.Fixed3D
                GSeT10.BorderStyle = BorderStyle.Fixed3D
                GSeT11.BorderStyle = BorderStyle.Fixed3D
                GSeT12.BorderStyle = BorderStyle.Fixed3D
                GSeT13.BorderStyle = BorderStyle.Fixed3D
                GSeT14.BorderStyle = BorderStyle.Fixed3D
                GSeT15.BorderStyle = BorderStyle.Fixed3D
                GSeT16.BorderStyle = BorderStyle.Fixed3D
                GSeT17.BorderStyle = BorderStyle.Fixed3D
                GSeT18.BorderStyle = BorderStyle.Fixed3D
                GSeT00.BorderStyle = BorderStyle.None
                GSeT00.BackColor = VDMHg
                GSeT00.ForeColor = VDMSt
                GSeD01.BorderStyle = BorderStyle.None
                GSeD01.BackColor = VDMHg
                GSeD02.BorderStyle = BorderStyle.None
                GSeD02.BackColor = VDMHg
                GSeD03.BorderStyle = BorderStyle.None
                GSeD03.BackColor = VDMHg
                GSeD04.BorderStyle = BorderStyle.None
                GSeD04.BackColor = VDMHg
                GSeD05.BorderStyle = BorderStyle.None
                GSeD05.BackColor = VDMHg
                GSeD06.BorderStyle = BorderStyle.None
                GSeD06.BackColor = VDMHg
                GSeD07.BorderStyle = BorderStyle.None
                GSeD07.BackColor = VDMHg
                GSeD08.BorderStyle = BorderStyle.None
                GSeD08.BackColor = VDMHg
                GSeD09.BorderStyle = BorderStyle.None
                GSeD09.BackColor = VDMHg
                GSeD10.BorderStyle = BorderStyle.None
                GSeD10.BackColor = VDMHg
                GSeD11.BorderStyle = BorderStyle.None
                GSeD11.BackColor = VDMHg
                GSeD12.BorderStyle = BorderStyle.None
                GSeD12.BackColor = VDMHg
                GSeD13.BorderStyle = BorderStyle.None
                GSeD13.BackColor = VDMHg
                GSeD14.BorderStyle = BorderStyle.None
                GSeD14.BackColor = VDMHg
                GSeD15.BorderStyle = BorderStyle.None
                GSeD15.BackColor = VDMHg
                GSeD16.BorderStyle = BorderStyle.None
                GSeD16.BackColor = VDMHg
                GSeD17.BorderStyle = BorderStyle.None
                GSeD17.BackColor = VDMHg
                GSeD18.BorderStyle = BorderStyle.None
                GSeD18.BackColor = VDMHg
                GSeTscl.BorderStyle = BorderStyle.Fixed3D
                GP2BPIVD.BorderStyle = BorderStyle.Fixed3D

                GSeP5.BackgroundImage = Nothing
                GSeP5.BackColor = VDMHg
                GSeP5.BorderStyle = BorderStyle.Fixed3D
                GP5L1.BackColor = VDMHg
                GP5L4.BackColor = VDMHg
                GP5L7.BackColor = VDMHg
                GP5L9.BackColor = VDMHg
                GP5L1.ForeColor = VDMSt
                GP5L4.ForeColor = VDMSt
                GP5L7.ForeColor = VDMSt
                GP5L9.ForeColor = VDMSt
                ' The value labels GP5L2, GP5L3, GP5L5 and GP5L6 use VDMCg with a border to stand
                ' apart from the caption labels, which use the plain panel colour.
                GP5L2.BorderStyle = BorderStyle.Fixed3D
                GP5L2.BackColor = VDMCg
                GP5L2.ForeColor = VDMSt
                GP5L3.BorderStyle = BorderStyle.Fixed3D
                GP5L3.BackColor = VDMCg
                GP5L3.ForeColor = VDMSt
                GP5L5.BorderStyle = BorderStyle.Fixed3D
                GP5L5.BackColor = VDMCg
                GP5L5.ForeColor = VDMSt
                GP5L6.BorderStyle = BorderStyle.Fixed3D
                GP5L6.BackColor = VDMCg
                GP5L6.ForeColor = VDMSt
                ' The two GP5 text boxes get VDMMf and VDMSt in both schemes, so their look does
                ' not depend on GP4linai.
                GP5Tb1.BackColor = VDMMf
                GP5Tb1.ForeColor = VDMSt
                GP5Tb2.BackColor = VDMMf
                GP5Tb2.ForeColor = VDMSt
                GP5B1.BorderStyle = BorderStyle.Fixed3D
                GP5B2.BorderStyle = BorderStyle.Fixed3D
                GP5B3.BorderStyle = BorderStyle.Fixed3D

                GSeP6.BackColor = VDMHg
                GSeP6.BorderStyle = BorderStyle.Fixed3D
                GP6B1.BorderStyle = BorderStyle.Fixed3D
                GP6B2.BorderStyle = BorderStyle.Fixed3D
                GP6B3.BorderStyle = BorderStyle.Fixed3D
                GP6B4.BorderStyle = BorderStyle.Fixed3D

                GSeP7.BackgroundImage = Nothing
                GSeP7.BackColor = VDMHg
                GSeP7.BorderStyle = BorderStyle.Fixed3D
                GP7L1.BackColor = VDMHg
                GP7L1.ForeColor = VDMSt
                GP7L1.BorderStyle = BorderStyle.None
                GP7L8.BackColor = VDMHg
                GP7L8.ForeColor = VDMSt
                GP7L8.BorderStyle = BorderStyle.None
                GP7L9.BackColor = VDMHg
                GP7L9.ForeColor = VDMSt
                GP7L9.BorderStyle = BorderStyle.None
                GP7L10.BackColor = VDMHg
                GP7L10.ForeColor = VDMSt
                GP7L10.BorderStyle = BorderStyle.None
                GP7L14.BackColor = VDMHg
                GP7L14.ForeColor = VDMSt
                GP7L14.BorderStyle = BorderStyle.None
                GP7L12.BackColor = VDMHg
                GP7L12.ForeColor = VDMSt
                GP7L12.BorderStyle = BorderStyle.None
                GP7L15.BackColor = VDMHg
                GP7L15.ForeColor = VDMSt
                GP7L15.BorderStyle = BorderStyle.None
                GP7L2.BackColor = VDMCg
                GP7L2.ForeColor = VDMSt
                GP7L2.BorderStyle = BorderStyle.Fixed3D
                GP7L3.BackColor = VDMCg
                GP7L3.ForeColor = VDMSt
                GP7L3.BorderStyle = BorderStyle.Fixed3D
                GP7L4.BackColor = VDMCg
                GP7L4.ForeColor = VDMSt
                GP7L4.BorderStyle = BorderStyle.Fixed3D
                GP7L5.BackColor = VDMCg
                GP7L5.ForeColor = VDMSt
                GP7L5.BorderStyle = BorderStyle.Fixed3D
                GP7L6.BackColor = VDMCg
                GP7L6.ForeColor = VDMSt
                GP7L6.BorderStyle = BorderStyle.Fixed3D
                GP7L7.BackColor = VDMCg
                GP7L7.ForeColor = VDMSt
                GP7L7.BorderStyle = BorderStyle.Fixed3D
                ' The three GP7SL labels take VDMFb as fore colour in this scheme. The image
                ' scheme uses P79SLFc instead.
                GP7SL1.BackColor = VDMHg
                GP7SL1.ForeColor = VDMFb
                GP7SL2.BackColor = VDMHg
                GP7SL2.ForeColor = VDMFb
                GP7SL3.BackColor = VDMHg
                GP7SL3.ForeColor = VDMFb
                GP7B1.BorderStyle = BorderStyle.Fixed3D
                GP7B2.BorderStyle = BorderStyle.Fixed3D
                GP7B3.BorderStyle = BorderStyle.Fixed3D
                GP7B4.BorderStyle = BorderStyle.Fixed3D

                GSeP8.BackgroundImage = Nothing
                GSeP8.BackColor = VDMHg
                GSeP8.BorderStyle = BorderStyle.Fixed3D
                GP8L1.BackColor = VDMHg
                GP8L1.ForeColor = VDMSt
                GP8L1.BorderStyle = BorderStyle.None
                GP8L2.BackColor = VDMHg
                GP8L2.ForeColor = VDMSt
                GP8L2.BorderStyle = BorderStyle.None
                GP8L4.BackColor = VDMHg
                GP8L4.ForeColor = VDMSt
                GP8L4.BorderStyle = BorderStyle.None
                GP8L5.BackColor = VDMHg
                GP8L5.ForeColor = VDMSt
                GP8L5.BorderStyle = BorderStyle.None
                GP8L3.BackColor = VDMHg
                GP8L3.ForeColor = VDMFb
                GP8L1.BorderStyle = BorderStyle.None
                GP8LF1.BackColor = VDMCg
                GP8LF1.ForeColor = VDMSt
                GP8LF1.BorderStyle = BorderStyle.Fixed3D
                GP8LF2.BackColor = VDMCg
                GP8LF2.ForeColor = VDMFb
                GP8LF2.BorderStyle = BorderStyle.Fixed3D
                GP9Z2.Visible = True
                GP9Z1.Visible = True

                GSeP9.BackColor = VDMHg
                GSeP9.BorderStyle = BorderStyle.Fixed3D
                GP9BCopy.BorderStyle = BorderStyle.Fixed3D
                GP9BLE.BorderStyle = BorderStyle.Fixed3D
                GP9BEE.BorderStyle = BorderStyle.Fixed3D
                GP9BEVf.BorderStyle = BorderStyle.Fixed3D
                GP9BLVf.BorderStyle = BorderStyle.Fixed3D
                GP9BGd.BorderStyle = BorderStyle.Fixed3D
                GP9BGZg.BorderStyle = BorderStyle.Fixed3D
                GP9BGZk.BorderStyle = BorderStyle.Fixed3D
                GP9BBer.BorderStyle = BorderStyle.Fixed3D
                GP9BSM.BorderStyle = BorderStyle.Fixed3D
                GP9BAPI.BorderStyle = BorderStyle.Fixed3D
                GP9BMov.BorderStyle = BorderStyle.Fixed3D
                GP9BVtf.BorderStyle = BorderStyle.Fixed3D
                GP9BArb.BorderStyle = BorderStyle.Fixed3D
                GP9BAS.BorderStyle = BorderStyle.Fixed3D
                GP9BSns.BorderStyle = BorderStyle.Fixed3D
                GP9BSnl.BorderStyle = BorderStyle.Fixed3D
                GP9BSml.BorderStyle = BorderStyle.Fixed3D
                GP9BAW.BorderStyle = BorderStyle.Fixed3D
                GP9BStIm.BorderStyle = BorderStyle.Fixed3D
                GP9BSmsm.BorderStyle = BorderStyle.Fixed3D
                GP9BDld.BorderStyle = BorderStyle.Fixed3D
                GP9BDAe.BorderStyle = BorderStyle.Fixed3D
                GP9BVtg.BorderStyle = BorderStyle.Fixed3D
                GP9BDh.BorderStyle = BorderStyle.Fixed3D
                GP9BnO.BorderStyle = BorderStyle.Fixed3D
                GP9BnO.BorderStyle = BorderStyle.Fixed3D
                GP9BDiv.BorderStyle = BorderStyle.Fixed3D
                GP9BGr.BorderStyle = BorderStyle.Fixed3D
                GP9BWb.BorderStyle = BorderStyle.Fixed3D
                GP9BVAR.BorderStyle = BorderStyle.Fixed3D
                GP9LStepr.BackColor = VDMCg
                GP9LStepr.ForeColor = VDMSt
                GP9LStepr.BorderStyle = BorderStyle.Fixed3D
                GP9LHi.BackColor = VDMCg
                GP9LHi.ForeColor = VDMSt
                GP9LHi.BorderStyle = BorderStyle.Fixed3D
                GP9LVtg.BackColor = VDMCg
                GP9LVtg.ForeColor = VDMSt
                GP9LVtg.BorderStyle = BorderStyle.Fixed3D
                GP9LDiv.BackColor = VDMCg
                GP9LDiv.ForeColor = VDMSt
                GP9LDiv.BorderStyle = BorderStyle.Fixed3D
                GP9LNDivT.BackColor = VDMCg
                GP9LNDivT.ForeColor = VDMSt
                GP9LNDivT.BorderStyle = BorderStyle.Fixed3D
                GP9LDivV.BackColor = VDMCg
                GP9LDivV.ForeColor = VDMSt
                GP9LDivV.BorderStyle = BorderStyle.Fixed3D
                GP9LDh.BackColor = VDMCg
                GP9LDh.ForeColor = VDMSt
                GP9LDh.BorderStyle = BorderStyle.Fixed3D
                GP9LGr.BackColor = VDMCg
                GP9LGr.ForeColor = VDMSt
                GP9LGr.BorderStyle = BorderStyle.Fixed3D
                GP9LWb.BackColor = VDMCg
                GP9LWb.ForeColor = VDMSt
                GP9LWb.BorderStyle = BorderStyle.Fixed3D
                GP9LHdg.BackColor = VDMCg
                GP9LHdg.ForeColor = VDMSt
                GP9LHdg.BorderStyle = BorderStyle.Fixed3D
                GP9LE.BackColor = VDMCg
                GP9LE.ForeColor = VDMSt
                GP9LE.BorderStyle = BorderStyle.Fixed3D
                GP9EE.BackColor = VDMCg
                GP9EE.ForeColor = VDMSt
                GP9EE.BorderStyle = BorderStyle.Fixed3D
                GP9EVf.BackColor = VDMCg
                GP9EVf.ForeColor = VDMSt
                GP9EVf.BorderStyle = BorderStyle.Fixed3D
                GP9LVf.BackColor = VDMCg
                GP9LVf.ForeColor = VDMSt
                GP9LVf.BorderStyle = BorderStyle.Fixed3D

                GP9Info.BackColor = VDMHg
                GP9Info.ForeColor = VDMSt
                GP9Info.BorderStyle = BorderStyle.Fixed3D
                GP9Info.Image = Nothing
                GP9Kann.BackColor = VDMHg
                GP9Kann.ForeColor = VDMSt
                GP9Kann.BorderStyle = BorderStyle.Fixed3D
                GP9LRz.BackColor = VDMHg
                GP9LRz.BorderStyle = BorderStyle.None
                ' Setting MinimumSize and MaximumSize to the same value pins GP9Tb1 at 70 by 20 in
                ' this scheme. The image scheme pins it at 70 by 13 and moves it 4 pixels lower,
                ' to y 83.
                GP9Tb1.Location = New Point(342, 79)
                GP9Tb1.MinimumSize = New Size(70, 20)
                GP9Tb1.MaximumSize = New Size(70, 20)
                GP9Tb1.BackColor = VDMWs
                GP9Tb1.ForeColor = VDMSt
                GP9Tb1.BorderStyle = BorderStyle.Fixed3D
                ' GP9TVAR stays at the same location in both schemes. Only its pinned height
                ' differs: 20 here and 18 in the image scheme.
                GP9TVAR.Location = New Point(765, 80)
                GP9TVAR.MinimumSize = New Size(140, 20)
                GP9TVAR.MaximumSize = New Size(140, 20)
                GP9TVAR.BackColor = VDMCg
                GP9TVAR.ForeColor = VDMSt
                GP9TVAR.BorderStyle = BorderStyle.Fixed3D
            Else
                ' Image scheme: the form and panels use VDMHgNO, and the panels show resource
                ' pictures. Controls are borderless with the Transp back colour so the pictures
                ' show through.
                BackColor = VDMHgNO
                ' Here the "i"-state fore colour Wfb comes from GSeP4H instead of Glvar.Vfbr.
                Wfb = GSeP4H

                'IMMER rein:
                GrFld.BorderStyle = BorderStyle.None
                GrFld.BackColor = VDMHgNO

                GSeP4.BackColor = VDMHgNO
                ' Panels GSeP2 to GSeP5, GSeP7 and GSeP8 each get their own resource image. GSeP6
                ' and GSeP9 get only a back colour.
                GSeP4.BackgroundImage = My.Resources.GP4HgBild
                GSeP4.BorderStyle = BorderStyle.None

                GP4Ske.BorderStyle = BorderStyle.None
                GP4Fk.BorderStyle = BorderStyle.None
                GP4Xl.BorderStyle = BorderStyle.None
                GP4Det.BorderStyle = BorderStyle.None
                GP4lin.BorderStyle = BorderStyle.None
                GP4res.BorderStyle = BorderStyle.None

                ' Transp is assigned to every button in the panel so the panel's background image
                ' is visible behind it. The button images set later in the method are drawn on
                ' top.
                GP4Ske.BackColor = Transp
                GP4Fk.BackColor = Transp
                GP4Xl.BackColor = Transp
                GP4Det.BackColor = Transp
                GP4lin.BackColor = Transp
                GP4res.BackColor = Transp

                GSeP3.BackColor = VDMHgNO
                GSeP3.BackgroundImage = My.Resources.GP3HgBild
                GSeP3.BorderStyle = BorderStyle.None

                GSeGA1.BorderStyle = BorderStyle.None
                GSeGB2.BorderStyle = BorderStyle.None
                GSeGC3.BorderStyle = BorderStyle.None
                GSeGD4.BorderStyle = BorderStyle.None
                GSeGtg.BorderStyle = BorderStyle.None
                GP3B6.BorderStyle = BorderStyle.None

                GSeGA1.BackColor = Transp
                GSeGB2.BackColor = Transp
                GSeGC3.BackColor = Transp
                GSeGD4.BackColor = Transp
                GSeGtg.BackColor = Transp
                GP3B6.BackColor = Transp

                P3L0.BorderStyle = BorderStyle.None
                P3L0.BackColor = Transp
                P3L0.ForeColor = VDMSt

                GSeP2.BackColor = VDMHgNO
                GSeP2.BackgroundImage = My.Resources.GP2HgBild
                GSeP2.BorderStyle = BorderStyle.None

                GSeT00.BackColor = Transp
                GSeT00.ForeColor = VDMSt
                GSeT00.BorderStyle = BorderStyle.None
                GSeT01.BorderStyle = BorderStyle.None
                GSeT02.BorderStyle = BorderStyle.None
                GSeT03.BorderStyle = BorderStyle.None
                GSeT04.BorderStyle = BorderStyle.None
                GSeT05.BorderStyle = BorderStyle.None
                GSeT06.BorderStyle = BorderStyle.None
                GSeT07.BorderStyle = BorderStyle.None
                GSeT08.BorderStyle = BorderStyle.None
                GSeT09.BorderStyle = BorderStyle.None
                GSeT10.BorderStyle = BorderStyle.None
                GSeT11.BorderStyle = BorderStyle.None
                GSeT12.BorderStyle = BorderStyle.None
                GSeT13.BorderStyle = BorderStyle.None
                GSeT14.BorderStyle = BorderStyle.None
                GSeT15.BorderStyle = BorderStyle.None
                GSeT16.BorderStyle = BorderStyle.None
                GSeT17.BorderStyle = BorderStyle.None
                GSeT18.BorderStyle = BorderStyle.None
                GSeT01.BackColor = Transp
                GSeT02.BackColor = Transp
                GSeT03.BackColor = Transp
                GSeT04.BackColor = Transp
                GSeT05.BackColor = Transp
                GSeT06.BackColor = Transp
                GSeT07.BackColor = Transp
                GSeT08.BackColor = Transp
                GSeT09.BackColor = Transp
                GSeT10.BackColor = Transp
                GSeT11.BackColor = Transp
                GSeT12.BackColor = Transp
                GSeT13.BackColor = Transp
                GSeT14.BackColor = Transp
                GSeT15.BackColor = Transp
                GSeT16.BackColor = Transp
                GSeT17.BackColor = Transp
                GSeT18.BackColor = Transp

                GSeT00.BorderStyle = BorderStyle.None
                GSeT00.BackColor = Transp
                GSeT00.ForeColor = VDMSt
                GSeD01.BorderStyle = BorderStyle.None
                GSeD01.BackColor = Transp
                GSeD02.BorderStyle = BorderStyle.None
                GSeD02.BackColor = Transp
                GSeD03.BorderStyle = BorderStyle.None
                GSeD03.BackColor = Transp
                GSeD04.BorderStyle = BorderStyle.None
                GSeD04.BackColor = Transp
                GSeD05.BorderStyle = BorderStyle.None
                GSeD05.BackColor = Transp
                GSeD06.BorderStyle = BorderStyle.None
                GSeD06.BackColor = Transp
                GSeD07.BorderStyle = BorderStyle.None
                GSeD07.BackColor = Transp
                GSeD08.BorderStyle = BorderStyle.None
                GSeD08.BackColor = Transp
                GSeD09.BorderStyle = BorderStyle.None
                GSeD09.BackColor = Transp
                GSeD10.BorderStyle = BorderStyle.None
                GSeD10.BackColor = Transp
                GSeD11.BorderStyle = BorderStyle.None
                GSeD11.BackColor = Transp
                GSeD12.BorderStyle = BorderStyle.None
                GSeD12.BackColor = Transp
                GSeD13.BorderStyle = BorderStyle.None
                GSeD13.BackColor = Transp
                GSeD14.BorderStyle = BorderStyle.None
                GSeD14.BackColor = Transp
                GSeD15.BorderStyle = BorderStyle.None
                GSeD15.BackColor = Transp
                GSeD16.BorderStyle = BorderStyle.None
                GSeD16.BackColor = Transp
                GSeD17.BorderStyle = BorderStyle.None
                GSeD17.BackColor = Transp
                GSeD18.BorderStyle = BorderStyle.None
                GSeD18.BackColor = Transp
                GSeTscl.BorderStyle = BorderStyle.None
                GP2BPIVD.BorderStyle = BorderStyle.None
                GSeTscl.BackColor = Transp
                GP2BPIVD.BackColor = Transp

                GSeP5.BackColor = VDMHgNO
                GSeP5.BackgroundImage = My.Resources.GP5HgBild
                GSeP5.BorderStyle = BorderStyle.None
                ' GP5L8's visibility is set only in this branch; the bordered branch does not set
                ' it.
                GP5L8.Visible = False

                GP5L1.BackColor = Transp
                GP5L4.BackColor = Transp
                GP5L7.BackColor = Transp
                GP5L9.BackColor = Transp
                GP5L1.ForeColor = VDMSt
                GP5L4.ForeColor = VDMSt
                GP5L7.ForeColor = VDMSt
                GP5L9.ForeColor = VDMSt
                GP5L2.BorderStyle = BorderStyle.None
                ' GP5L2 and GP5L3 use PG9Tl, while GP5L5 and GP5L6 use GP5LHg, so the two value
                ' pairs are coloured differently in this scheme only.
                GP5L2.BackColor = PG9Tl
                GP5L2.ForeColor = VDMSt
                GP5L3.BorderStyle = BorderStyle.None
                GP5L3.BackColor = PG9Tl
                GP5L3.ForeColor = VDMSt
                GP5L5.BorderStyle = BorderStyle.None
                GP5L5.BackColor = GP5LHg
                GP5L5.ForeColor = VDMSt
                GP5L6.BorderStyle = BorderStyle.None
                GP5L6.BackColor = GP5LHg
                GP5L6.ForeColor = VDMSt
                GP5Tb1.BackColor = VDMMf
                GP5Tb1.ForeColor = VDMSt
                GP5Tb2.BackColor = VDMMf
                GP5Tb2.ForeColor = VDMSt
                GP5B1.BorderStyle = BorderStyle.None
                GP5B2.BorderStyle = BorderStyle.None
                GP5B3.BorderStyle = BorderStyle.None
                GP5B1.BackColor = Transp
                GP5B2.BackColor = Transp
                GP5B3.BackColor = Transp

                GSeP6.BackColor = VDMHgNO
                GSeP6.BorderStyle = BorderStyle.None
                GP6B1.BorderStyle = BorderStyle.None
                GP6B2.BorderStyle = BorderStyle.None
                GP6B3.BorderStyle = BorderStyle.None
                GP6B4.BorderStyle = BorderStyle.None
                GP6B1.BackColor = Transp
                GP6B2.BackColor = Transp
                GP6B3.BackColor = Transp
                GP6B4.BackColor = Transp

                ' GSeP7 and GSeP8 keep VDMHg as back colour in this scheme, unlike the other
                ' panels, which use VDMHgNO.
                GSeP7.BackColor = VDMHg
                GSeP7.BorderStyle = BorderStyle.None
                GSeP7.BackgroundImage = My.Resources.HgGP7
                GP7L1.BackColor = Transp
                GP7L1.ForeColor = VDMSt
                GP7L1.BorderStyle = BorderStyle.None
                GP7L8.BackColor = Transp
                GP7L8.ForeColor = VDMSt
                GP7L8.BorderStyle = BorderStyle.None
                GP7L9.BackColor = Transp
                GP7L9.ForeColor = VDMSt
                GP7L9.BorderStyle = BorderStyle.None
                GP7L10.BackColor = Transp
                GP7L10.ForeColor = VDMSt
                GP7L10.BorderStyle = BorderStyle.None
                GP7L14.BackColor = Transp
                GP7L14.ForeColor = VDMSt
                GP7L14.BorderStyle = BorderStyle.None
                GP7L12.BackColor = Transp
                GP7L12.ForeColor = VDMSt
                GP7L12.BorderStyle = BorderStyle.None
                GP7L15.BackColor = Transp
                GP7L15.ForeColor = VDMSt
                GP7L15.BorderStyle = BorderStyle.None
                GP7L2.BackColor = PG9Tl
                GP7L2.ForeColor = VDMSt
                GP7L2.BorderStyle = BorderStyle.None
                GP7L3.BackColor = PG9Tl
                GP7L3.ForeColor = VDMSt
                GP7L3.BorderStyle = BorderStyle.None
                GP7L4.BackColor = PG9Tl
                GP7L4.ForeColor = VDMSt
                GP7L4.BorderStyle = BorderStyle.None
                GP7L5.BackColor = PG9Tl
                GP7L5.ForeColor = VDMSt
                GP7L5.BorderStyle = BorderStyle.None
                GP7L6.BackColor = PG9Tl
                GP7L6.ForeColor = VDMSt
                GP7L6.BorderStyle = BorderStyle.None
                GP7L7.BackColor = PG9Tl
                GP7L7.ForeColor = VDMSt
                GP7L7.BorderStyle = BorderStyle.None
                GP7SL1.BackColor = Transp
                ' The GP7SL labels use P79SLFc here in place of the VDMFb used by the bordered
                ' scheme.
                GP7SL1.ForeColor = P79SLFc
                GP7SL2.BackColor = Transp
                GP7SL2.ForeColor = P79SLFc
                GP7SL3.BackColor = Transp
                GP7SL3.ForeColor = P79SLFc

                GP7B1.BorderStyle = BorderStyle.None
                GP7B2.BorderStyle = BorderStyle.None
                GP7B1.BackColor = Transp
                GP7B2.BackColor = Transp
                GP7B3.BorderStyle = BorderStyle.None
                GP7B4.BorderStyle = BorderStyle.None
                GP7B3.BackColor = Transp
                GP7B4.BackColor = Transp

                GSeP8.BackColor = VDMHg
                GSeP8.BorderStyle = BorderStyle.None
                GSeP8.BackgroundImage = My.Resources.HgGP8
                GP8L1.BackColor = Transp
                GP8L1.ForeColor = VDMSt
                GP8L1.BorderStyle = BorderStyle.None
                GP8L2.BackColor = Transp
                GP8L2.ForeColor = VDMSt
                GP8L2.BorderStyle = BorderStyle.None
                GP8L4.BackColor = Transp
                GP8L4.ForeColor = VDMSt
                GP8L4.BorderStyle = BorderStyle.None
                GP8L5.BackColor = Transp
                GP8L5.ForeColor = VDMSt
                GP8L5.BorderStyle = BorderStyle.None
                GP8L3.BackColor = Transp
                GP8L3.ForeColor = VDMFb
                GP8L1.BorderStyle = BorderStyle.None
                GP8LF1.BackColor = Transp
                GP8LF1.ForeColor = VDMSt
                GP8LF1.BorderStyle = BorderStyle.None
                GP8LF2.BackColor = Transp
                GP8LF2.ForeColor = VDMFb
                GP8LF2.BorderStyle = BorderStyle.None
                GP9Z2.Visible = False
                GP9Z1.Visible = False

                ' GSeP9 gets PG9HgF and no background image, and its value labels below use PG9Tl.
                GSeP9.BackColor = PG9HgF
                GSeP9.BorderStyle = BorderStyle.None
                GP9BLE.BorderStyle = BorderStyle.None
                GP9BEE.BorderStyle = BorderStyle.None
                GP9BLE.BackColor = Transp
                GP9BEE.BackColor = Transp
                GP9BEVf.BorderStyle = BorderStyle.None
                GP9BLVf.BorderStyle = BorderStyle.None
                GP9BEVf.BackColor = Transp
                GP9BLVf.BackColor = Transp
                GP9BGd.BorderStyle = BorderStyle.None
                GP9BGZg.BorderStyle = BorderStyle.None
                GP9BGd.BackColor = Transp
                GP9BGZg.BackColor = Transp

                GP9BGZk.BorderStyle = BorderStyle.None
                GP9BBer.BorderStyle = BorderStyle.None
                GP9BGZk.BackColor = Transp
                GP9BBer.BackColor = Transp

                GP9BSM.BorderStyle = BorderStyle.None
                GP9BAPI.BorderStyle = BorderStyle.None
                GP9BSM.BackColor = Transp
                GP9BAPI.BackColor = Transp
                GP9BSmsm.BorderStyle = BorderStyle.None
                GP9BSmsm.BackColor = Transp

                GP9BMov.BorderStyle = BorderStyle.None
                GP9BVtf.BorderStyle = BorderStyle.None
                GP9BMov.BackColor = Transp
                GP9BVtf.BackColor = Transp

                GP9BArb.BorderStyle = BorderStyle.None
                GP9BAS.BorderStyle = BorderStyle.None
                GP9BArb.BackColor = Transp
                GP9BAS.BackColor = Transp

                GP9BSns.BorderStyle = BorderStyle.None
                GP9BSnl.BorderStyle = BorderStyle.None
                GP9BSns.BackColor = Transp
                GP9BSnl.BackColor = Transp

                GP9BSml.BorderStyle = BorderStyle.None
                GP9BAW.BorderStyle = BorderStyle.None
                GP9BSml.BackColor = Transp
                GP9BAW.BackColor = Transp

                GP9BCopy.BorderStyle = BorderStyle.None
                GP9BCopy.BackColor = Transp
                GP9BStIm.BorderStyle = BorderStyle.None
                GP9BStIm.BackColor = Transp

                GP9BGr.BorderStyle = BorderStyle.None
                GP9BGr.BackColor = Transp
                GP9BWb.BorderStyle = BorderStyle.None
                GP9BWb.BackColor = Transp
                GP9BVAR.BorderStyle = BorderStyle.None
                GP9BVAR.BackColor = Transp

                GP9LGr.BackColor = PG9Tl
                GP9LGr.ForeColor = VDMSt
                GP9LGr.BorderStyle = BorderStyle.None
                GP9LWb.BackColor = PG9Tl
                GP9LWb.ForeColor = VDMSt
                GP9LWb.BorderStyle = BorderStyle.None
                GP9LHdg.BackColor = PG9Tl
                GP9LHdg.ForeColor = VDMSt
                GP9LHdg.BorderStyle = BorderStyle.None
                GP9LStepr.BackColor = PG9Tl
                GP9LStepr.ForeColor = VDMSt
                GP9LStepr.BorderStyle = BorderStyle.None
                GP9LHi.BackColor = PG9Tl
                GP9LHi.ForeColor = VDMSt
                GP9LHi.BorderStyle = BorderStyle.None
                GP9LVtg.BackColor = PG9Tl
                GP9LVtg.ForeColor = VDMSt
                GP9LVtg.BorderStyle = BorderStyle.None
                GP9LDiv.BackColor = PG9Tl
                GP9LDiv.ForeColor = VDMSt
                GP9LDiv.BorderStyle = BorderStyle.None
                GP9LNDivT.BackColor = PG9Tl
                GP9LNDivT.ForeColor = VDMSt
                GP9LNDivT.BorderStyle = BorderStyle.None
                GP9LDivV.BackColor = PG9Tl
                GP9LDivV.ForeColor = VDMSt
                GP9LDivV.BorderStyle = BorderStyle.None
                GP9LDh.BackColor = PG9Tl
                GP9LDh.ForeColor = VDMSt
                GP9LDh.BorderStyle = BorderStyle.None
                GP9LE.BackColor = PG9Tl
                GP9LE.ForeColor = VDMSt
                GP9LE.BorderStyle = BorderStyle.None
                GP9EE.BackColor = PG9Tl
                GP9EE.ForeColor = VDMSt
                GP9EE.BorderStyle = BorderStyle.None
                GP9EVf.BackColor = PG9Tl
                GP9EVf.ForeColor = VDMSt
                GP9EVf.BorderStyle = BorderStyle.None
                GP9LVf.BackColor = PG9Tl
                GP9LVf.ForeColor = VDMSt
                GP9LVf.BorderStyle = BorderStyle.None

                GP9Info.BackColor = PG9iBC
                GP9Info.ForeColor = VfbrN
                GP9Info.BorderStyle = BorderStyle.None
                GP9Info.Image = HFStart.HgPGinfo_1R    ' Inserted to allow Prg-Starter to show Menu
                GP9Kann.BackColor = PG9Tl
                GP9Kann.ForeColor = VDMSt
                GP9Kann.BorderStyle = BorderStyle.None
                GP9LRz.BackColor = GP9LRZHg
                GP9LRz.BorderStyle = BorderStyle.None
                ' GP9Tb1 is re-pinned to 70 by 13 and moved from y 79 to y 83, compared with the
                ' bordered scheme.
                GP9Tb1.Location = New Point(342, 83)
                GP9Tb1.MinimumSize = New Size(70, 13)
                GP9Tb1.MaximumSize = New Size(70, 13)
                GP9Tb1.BackColor = PG9Tl
                GP9Tb1.ForeColor = VDMSt
                GP9Tb1.BorderStyle = BorderStyle.None
                GP9TVAR.Location = New Point(765, 80)
                GP9TVAR.MinimumSize = New Size(140, 18)
                GP9TVAR.MaximumSize = New Size(140, 18)
                GP9TVAR.BackColor = PG9Tl
                GP9Tb1.ForeColor = VDMSt
                GP9TVAR.BorderStyle = BorderStyle.None
                GP9BDld.BorderStyle = BorderStyle.None
                GP9BDld.BackColor = Transp
                GP9BDAe.BorderStyle = BorderStyle.None
                GP9BDAe.BackColor = Transp
                GP9BVtg.BorderStyle = BorderStyle.None
                GP9BVtg.BackColor = Transp
                GP9BDh.BorderStyle = BorderStyle.None
                GP9BDh.BackColor = Transp
                GP9BnO.BorderStyle = BorderStyle.None
                GP9BnO.BackColor = Transp
                GP9BDiv.BorderStyle = BorderStyle.None
                GP9BDiv.BackColor = Transp

            End If
        End If

        ' GSeP8 is made visible on every call, whether or not the styling block ran.
        GSeP8.Visible = True

        'alle sind in der Fkt, wenn i, dann auch aus; s. Sub VDseab
        AmSmug = "i"   'gleich am Anfang; Flag f sp. alles i machen

        ' These four images are reassigned on every call, independent of AmSmug.
        GSP1Mi.Image = HFStart.M2R
        GSP1No.Image = My.Resources.Nnormn
        GSP1Ma.Image = My.Resources.Nmaxn
        GSP1Cl.Image = HFStart.C2R


        Dim tsx, atFn As String

        Dim bsx As String
        ' The title starts with the count AnzOTs, two spaces, TGS_1, one space and BStrtgname. For
        ' example, 12 with a name "Alpha" gives "12  " & TGS_1 & " Alpha".
        bsx = CStr(Glvar.AnzOTs) & "  " & TGS_1 & " " & Glvar.BStrtgname

        atFn = ""

        ' HTTPUpldm chooses which upload file name is shown: Glvar.HTTPFilenamem when True,
        ' otherwise FTPFilenamem.
        If HTTPUpldm = True Then
            atFn = Glvar.HTTPFilenamem
        Else
            atFn = FTPFilenamem
        End If

        ' Names longer than 15 characters are dropped, so the upload part disappears from the
        ' title instead of making it long. A 12-character name is kept; a 16-character one gives
        ' an empty atFn.
        If Len(atFn) > 15 Then
            atFn = ""
        End If

        tsx = ""
        ' The upload part is appended only when a name survives, for example "   -   Upload:
        ' data.csv".
        If atFn <> "" Then
            tsx = "   -   " & "Upload:  " & atFn
        End If

        Dim btsx As String
        ' The market part combines EMarkt, the result of AGIT.KvCsv for BISIN and BMrktAg, and
        ' BMrktSp, separated by three spaces. The whole part is removed when ESeSe is "a".
        btsx = "   -   " & Glvar.EMarkt & "   " & AGIT.KvCsv(Glvar.BISIN, Glvar.BMrktAg) & "   " & Glvar.BMrktSp
        If Glvar.ESeSe = "a" Then
            btsx = ""   'am 24.01.22, chng Sp
        End If

        ' The " - API aktiv" suffix is shown unless EAPIModus is "i".
        Dim ctsx As String = "   -   API aktiv"
        If Glvar.EAPIModus = "i" Then ctsx = ""

        ' The parts are joined in a fixed order: count and name, upload, market, API. Any part
        ' that was blanked above simply leaves no separator behind.
        Dim atxt = bsx & tsx & btsx & ctsx

        Text = atxt

        GSeT00.Text = TGS_10
        ' All eighteen GSeT buttons are first reset to the GSeTuR image and Vbsf colour. A flag
        ' that is neither "a" nor "i" therefore leaves a button in this reset look, not in its
        ' look from an earlier call.
        GSeT01.Image = HFStart.GSeTuR
        GSeT02.Image = HFStart.GSeTuR
        GSeT03.Image = HFStart.GSeTuR
        GSeT04.Image = HFStart.GSeTuR
        GSeT05.Image = HFStart.GSeTuR
        GSeT06.Image = HFStart.GSeTuR
        GSeT07.Image = HFStart.GSeTuR
        GSeT08.Image = HFStart.GSeTuR
        GSeT09.Image = HFStart.GSeTuR
        GSeT10.Image = HFStart.GSeTuR
        GSeT11.Image = HFStart.GSeTuR
        GSeT12.Image = HFStart.GSeTuR
        GSeT13.Image = HFStart.GSeTuR
        GSeT14.Image = HFStart.GSeTuR
        GSeT15.Image = HFStart.GSeTuR
        GSeT16.Image = HFStart.GSeTuR
        GSeT17.Image = HFStart.GSeTuR
        GSeT18.Image = HFStart.GSeTuR

        GSeT01.ForeColor = Vbsf
        GSeT02.ForeColor = Vbsf
        GSeT03.ForeColor = Vbsf
        GSeT04.ForeColor = Vbsf
        GSeT05.ForeColor = Vbsf
        GSeT06.ForeColor = Vbsf
        GSeT07.ForeColor = Vbsf
        GSeT08.ForeColor = Vbsf
        GSeT09.ForeColor = Vbsf
        GSeT10.ForeColor = Vbsf
        GSeT11.ForeColor = Vbsf
        GSeT12.ForeColor = Vbsf
        GSeT13.ForeColor = Vbsf
        GSeT14.ForeColor = Vbsf
        GSeT15.ForeColor = Vbsf
        GSeT16.ForeColor = Vbsf
        GSeT17.ForeColor = Vbsf
        GSeT18.ForeColor = Vbsf

        ' Gdaot(n) drives GSeTnn for n from 1 to 16. "a" gives GSeTaR with Bgw, and "i" gives
        ' GSeTiR with Wfb.
        If Glvar.Gdaot(1) = "a" Then
            GSeT01.Image = HFStart.GSeTaR
            GSeT01.ForeColor = Bgw
        End If
        If Glvar.Gdaot(1) = "i" Then
            GSeT01.Image = HFStart.GSeTiR
            GSeT01.ForeColor = Wfb
        End If
        If Glvar.Gdaot(2) = "a" Then
            GSeT02.Image = HFStart.GSeTaR
            GSeT02.ForeColor = Bgw
        End If
        If Glvar.Gdaot(2) = "i" Then
            GSeT02.Image = HFStart.GSeTiR
            GSeT02.ForeColor = Wfb
        End If
        If Glvar.Gdaot(3) = "a" Then
            GSeT03.Image = HFStart.GSeTaR
            GSeT03.ForeColor = Bgw
        End If
        If Glvar.Gdaot(3) = "i" Then
            GSeT03.Image = HFStart.GSeTiR
            GSeT03.ForeColor = Wfb
        End If

        If Glvar.Gdaot(4) = "a" Then
            GSeT04.Image = HFStart.GSeTaR
            GSeT04.ForeColor = Bgw
        End If
        If Glvar.Gdaot(4) = "i" Then
            GSeT04.Image = HFStart.GSeTiR
            GSeT04.ForeColor = Wfb
        End If
        If Glvar.Gdaot(5) = "a" Then
            GSeT05.Image = HFStart.GSeTaR
            GSeT05.ForeColor = Bgw
        End If
        If Glvar.Gdaot(5) = "i" Then
            GSeT05.Image = HFStart.GSeTiR
            GSeT05.ForeColor = Wfb
        End If

        If Glvar.Gdaot(6) = "a" Then
            GSeT06.Image = HFStart.GSeTaR
            GSeT06.ForeColor = Bgw
        End If
        If Glvar.Gdaot(6) = "i" Then
            GSeT06.Image = HFStart.GSeTiR
            GSeT06.ForeColor = Wfb
        End If
        If Glvar.Gdaot(7) = "a" Then
            GSeT07.Image = HFStart.GSeTaR
            GSeT07.ForeColor = Bgw
        End If
        If Glvar.Gdaot(7) = "i" Then
            GSeT07.Image = HFStart.GSeTiR
            GSeT07.ForeColor = Wfb
        End If

        If Glvar.Gdaot(8) = "a" Then
            GSeT08.Image = HFStart.GSeTaR
            GSeT08.ForeColor = Bgw
        End If
        If Glvar.Gdaot(8) = "i" Then
            GSeT08.Image = HFStart.GSeTiR
            GSeT08.ForeColor = Wfb
        End If
        If Glvar.Gdaot(9) = "a" Then
            GSeT09.Image = HFStart.GSeTaR
            GSeT09.ForeColor = Bgw
        End If
        If Glvar.Gdaot(9) = "i" Then
            GSeT09.Image = HFStart.GSeTiR
            GSeT09.ForeColor = Wfb
        End If

        If Glvar.Gdaot(10) = "a" Then
            GSeT10.Image = HFStart.GSeTaR
            GSeT10.ForeColor = Bgw
        End If
        If Glvar.Gdaot(10) = "i" Then
            GSeT10.Image = HFStart.GSeTiR
            GSeT10.ForeColor = Wfb
        End If
        If Glvar.Gdaot(11) = "a" Then
            GSeT11.Image = HFStart.GSeTaR
            GSeT11.ForeColor = Bgw
        End If
        If Glvar.Gdaot(11) = "i" Then
            GSeT11.Image = HFStart.GSeTiR
            GSeT11.ForeColor = Wfb
        End If

        If Glvar.Gdaot(12) = "a" Then
            GSeT12.Image = HFStart.GSeTaR
            GSeT12.ForeColor = Bgw
        End If
        If Glvar.Gdaot(12) = "i" Then
            GSeT12.Image = HFStart.GSeTiR
            GSeT12.ForeColor = Wfb
        End If
        If Glvar.Gdaot(13) = "a" Then
            GSeT13.Image = HFStart.GSeTaR
            GSeT13.ForeColor = Bgw
        End If
        If Glvar.Gdaot(13) = "i" Then
            GSeT13.Image = HFStart.GSeTiR
            GSeT13.ForeColor = Wfb
        End If

        If Glvar.Gdaot(14) = "a" Then
            GSeT14.Image = HFStart.GSeTaR
            GSeT14.ForeColor = Bgw
        End If
        If Glvar.Gdaot(14) = "i" Then
            GSeT14.Image = HFStart.GSeTiR
            GSeT14.ForeColor = Wfb
        End If
        If Glvar.Gdaot(15) = "a" Then
            GSeT15.Image = HFStart.GSeTaR
            GSeT15.ForeColor = Bgw
        End If
        If Glvar.Gdaot(15) = "i" Then
            GSeT15.Image = HFStart.GSeTiR
            GSeT15.ForeColor = Wfb
        End If

        If Glvar.Gdaot(16) = "a" Then
            GSeT16.Image = HFStart.GSeTaR
            GSeT16.ForeColor = Bgw
        End If
        If Glvar.Gdaot(16) = "i" Then
            GSeT16.Image = HFStart.GSeTiR
            GSeT16.ForeColor = Wfb
        End If

        ' GSeT17 and GSeT18 read Gdabt(1) and Gdabt(2) instead of Gdaot, with the same "a"/"i"
        ' rule.
        If Glvar.Gdabt(1) = "a" Then
            GSeT17.Image = HFStart.GSeTaR
            GSeT17.ForeColor = Bgw
        End If
        If Glvar.Gdabt(1) = "i" Then
            GSeT17.Image = HFStart.GSeTiR
            GSeT17.ForeColor = Wfb
        End If
        If Glvar.Gdabt(2) = "a" Then
            GSeT18.Image = HFStart.GSeTaR
            GSeT18.ForeColor = Bgw
        End If
        If Glvar.Gdabt(2) = "i" Then
            GSeT18.Image = HFStart.GSeTiR
            GSeT18.ForeColor = Wfb
        End If

        ' GSeTscl has no reset before its flag check. If GSeTscly is neither "a" nor "i", it keeps
        ' whatever image and colour it already had.
        If Glvar.GSeTscly = "a" Then
            GSeTscl.Image = HFStart.GSeTaR
            GSeTscl.ForeColor = Bgw
        End If
        If Glvar.GSeTscly = "i" Then
            GSeTscl.Image = HFStart.GSeTiR
            GSeTscl.ForeColor = Wfb
        End If

        ' GP2BPIVD starts as GSeGiR with Wfb. Its text is TGS_10a when GP2FlPIVD is "P" and
        ' TGS_10b for any other value. A separate flag, GP2FlPIVDM, switches only its image and
        ' colour to the "a" look.
        GP2BPIVD.Image = HFStart.GSeGiR
        GP2BPIVD.ForeColor = Wfb
        If Glvar.GP2FlPIVD = "P" Then
            GP2BPIVD.Text = TGS_10a           ' P -- PiVD
        Else
            GP2BPIVD.Text = TGS_10b             ' F --- FIVD
        End If
        If Glvar.GP2FlPIVDM = "a" Then
            GP2BPIVD.Image = HFStart.GSeGaR
            GP2BPIVD.ForeColor = Bgw
        End If

        P3L0.Text = TGS_20
        P3L0.ForeColor = VDMSt
        GSeGtg.Text = TGS_21
        GP3B6.Text = TGS_22
        ' All six GSeP3 buttons are reset to GSeGuR with Wfb before the flags are read, so any
        ' path below that does not touch a button leaves it in this look.
        GSeGtg.Image = HFStart.GSeGuR
        GSeGtg.ForeColor = Wfb
        GP3B6.Image = HFStart.GSeGuR
        GP3B6.ForeColor = Wfb
        GSeGA1.Image = HFStart.GSeGuR
        GSeGB2.Image = HFStart.GSeGuR
        GSeGC3.Image = HFStart.GSeGuR
        GSeGD4.Image = HFStart.GSeGuR
        GSeGA1.ForeColor = Wfb
        GSeGB2.ForeColor = Wfb
        GSeGC3.ForeColor = Wfb
        GSeGD4.ForeColor = Wfb

        ' When EGai is "i", the six buttons keep the GSeGuR image and only their fore colour
        ' changes to Vbsf. None of the per-button flags is consulted.
        If Glvar.EGai = "i" Then
            GSeGtg.ForeColor = Vbsf
            GP3B6.ForeColor = Vbsf
            GSeGA1.ForeColor = Vbsf
            GSeGB2.ForeColor = Vbsf
            GSeGC3.ForeColor = Vbsf
            GSeGD4.ForeColor = Vbsf
        Else
            ' GSeGtgai "u" leaves the reset look. "i" marks only GSeGtg with GSeGiR. Any other
            ' value marks GSeGtg as "a" and is the only case in which the four letter buttons and
            ' GP3B6 read their own flags.
            If Glvar.GSeGtgai <> "u" Then
                If Glvar.GSeGtgai = "i" Then
                    GSeGtg.Image = HFStart.GSeGiR
                    GSeGtg.ForeColor = Wfb
                Else
                    GSeGtg.Image = HFStart.GSeGaR
                    GSeGtg.ForeColor = Bgw

                    ' Each letter button has its own "a" and "i" images, unlike the shared GSeGaR
                    ' and GSeGiR used elsewhere. A flag with another value leaves the button in
                    ' the GSeGuR reset.
                    If Glvar.GSeGAai = "a" Then
                        GSeGA1.Image = HFStart.GSeGA1aR
                        GSeGA1.ForeColor = Bgw
                    End If
                    If Glvar.GSeGAai = "i" Then
                        GSeGA1.Image = HFStart.GSeGA1iR
                        GSeGA1.ForeColor = Wfb
                    End If

                    If Glvar.GSeGBai = "a" Then
                        GSeGB2.Image = HFStart.GSeGB2aR
                        GSeGB2.ForeColor = Bgw
                    End If
                    If Glvar.GSeGBai = "i" Then
                        GSeGB2.Image = HFStart.GSeGB2iR
                        GSeGB2.ForeColor = Wfb
                    End If

                    If Glvar.GSeGCai = "a" Then
                        GSeGC3.Image = HFStart.GSeGC3aR
                        GSeGC3.ForeColor = Bgw
                    End If
                    If Glvar.GSeGCai = "i" Then
                        GSeGC3.Image = HFStart.GSeGC3iR
                        GSeGC3.ForeColor = Wfb
                    End If

                    If Glvar.GSeGDai = "a" Then
                        GSeGD4.Image = HFStart.GSeGD4aR
                        GSeGD4.ForeColor = Bgw
                    End If
                    If Glvar.GSeGDai = "i" Then
                        GSeGD4.Image = HFStart.GSeGD4iR
                        GSeGD4.ForeColor = Wfb
                    End If

                    If Glvar.GP3Fl6 = "a" Then
                        GP3B6.Image = HFStart.GSeGaR
                        GP3B6.ForeColor = Bgw
                    End If
                    If Glvar.GP3Fl6 = "i" Then
                        GP3B6.Image = HFStart.GSeGiR
                        GP3B6.ForeColor = Wfb
                    End If

                End If
            End If
        End If

        ' The GP4 buttons are set to the "i" look and then switched to GSeGaR and Bgw only where
        ' their flag is "a". Any other flag value shows as "i".
        GP4Xl.Image = HFStart.GSeGiR
        GP4Xl.Text = TGS_30a
        GP4Xl.ForeColor = Wfb
        GP4Fk.Image = HFStart.GSeGiR
        GP4Fk.Text = TGS_30b
        GP4Fk.ForeColor = Wfb
        GP4Ske.Image = HFStart.GSeGiR
        GP4Ske.Text = TGS_30d
        GP4Ske.ForeColor = Wfb
        GP4Det.Image = HFStart.GSeGiR
        GP4Det.Text = TGS_30e
        GP4Det.ForeColor = Wfb
        GP4lin.Image = HFStart.GSeGiR
        GP4lin.Text = TGS_30f
        GP4lin.ForeColor = Wfb

        If Glvar.GP4Xlai = "a" Then
            GP4Xl.Image = HFStart.GSeGaR
            GP4Xl.ForeColor = Bgw
        End If
        If Glvar.GP4Fkai = "a" Then
            GP4Fk.Image = HFStart.GSeGaR
            GP4Fk.ForeColor = Bgw
        End If
        If Glvar.GP4Skeai = "a" Then
            GP4Ske.Image = HFStart.GSeGaR
            GP4Ske.ForeColor = Bgw
        End If
        If Glvar.GP4Detai = "a" Then
            GP4Det.Image = HFStart.GSeGaR
            GP4Det.ForeColor = Bgw
        End If
        ' GP4lin is highlighted by GP4linai, the same flag that chose the image scheme at the top,
        ' so its look and the form's scheme agree on the styling run.
        If Glvar.GP4linai = "a" Then
            GP4lin.Image = HFStart.GSeGaR
            GP4lin.ForeColor = Bgw
        End If

        ' GP4res shows the text EXAPIMIF. Its image depends on EXAPIVdG, with an explicit "i" look
        ' in the Else branch instead of a separate reset.
        GP4res.Text = Glvar.EXAPIMIF
        If Glvar.EXAPIVdG = "a" Then
            GP4res.Image = HFStart.GSeGaR
            GP4res.ForeColor = Bgw
        Else
            GP4res.Image = HFStart.GSeGiR
            GP4res.ForeColor = Wfb
        End If

        GP5L1.Text = TGS_40a
        GP5L4.Text = TGS_40b
        GP5L7.Text = TGS_40e

        GP5B1.Image = HFStart.GSeGiR
        GP5B1.Text = TGS_40c
        GP5B1.ForeColor = Wfb
        GP5B2.Image = HFStart.GSeGiR
        GP5B2.Text = TGS_40d
        GP5B2.ForeColor = Wfb
        GP5B3.Image = HFStart.GSeGiR
        GP5B3.Text = TGS_40f
        GP5B3.ForeColor = Wfb
        If Glvar.GP5B1ai = "a" Then
            GP5B1.Image = HFStart.GSeGaR
            GP5B1.ForeColor = Bgw
        End If
        If Glvar.GP5B2ai = "a" Then
            GP5B2.Image = HFStart.GSeGaR
            GP5B2.ForeColor = Bgw
        End If

        ' GP5B3 follows FlP5b3, which is read directly and not through Glvar like GP5B1 and GP5B2.
        If FlP5b3 = "a" Then
            GP5B3.Image = HFStart.GSeGaR
            GP5B3.ForeColor = Bgw
        End If

        GP5L9.Text = TGS_40g
        ' The text boxes get the stored values GP5Tb1o and GP5Tb2o passed through KzTx.
        GP5Tb1.Text = KzTx(Glvar.GP5Tb1o)
        GP5Tb2.Text = KzTx(Glvar.GP5Tb2o)

        Dim htxt As Single = 0.0, lhT As Integer
        'Label 02-29-13-04a für GP5L3 und GP5L2             definieren
        If Glvar.ESeSe = "i" Then      ' 12.01.22 VA01 Erweit
            If Glvar.Ehve = "F" Then htxt = Glvar.EHVnF Else htxt = Glvar.EHV
            GP5L3.Text = Format$(htxt, "0.00") & "%"    ' Label 14-21-99-1baa erweit
            If Glvar.Ehve = "F" Then lhT = Glvar.EHVnFT Else lhT = Glvar.EHVT
            GP5L2.Text = NKTb(lhT, 0, 1)
        Else
            ' When ESeSe is not "i", both labels show "- - -" centred. The "i" branch never sets
            ' TextAlign back, so once centred they stay centred on later calls.
            GP5L2.TextAlign = ContentAlignment.MiddleCenter
            GP5L3.TextAlign = ContentAlignment.MiddleCenter
            GP5L2.Text = "- - -"
            GP5L3.Text = "- - -"
        End If

        If Glvar.ESeSe = "i" Then      ' 12.01.22 VA01 Erweit
            GP5L5.Text = Format$(Glvar.VauslT, "###0")
            ' The decimals shrink as Vausl grows: 2.5 gives "+-2.5%", 12.34 gives "+-12.3%" and
            ' 25.7 gives "+-26%". Negative values take the first branch because they are below 10.
            If Glvar.Vausl < 10 Then
                GP5L6.Text = "+-" + Format$(Glvar.Vausl, "0.##") + "%"
            ElseIf Glvar.Vausl < 20 Then
                GP5L6.Text = "+-" + Format$(Glvar.Vausl, "0.#") + "%"
            Else
                GP5L6.Text = "+-" + Format$(Glvar.Vausl, "0") & "%"
            End If
        Else
            GP5L5.TextAlign = ContentAlignment.MiddleCenter
            GP5L6.TextAlign = ContentAlignment.MiddleCenter
            GP5L5.Text = "- - -"
            GP5L6.Text = "- - -"
        End If

        GP6B1.Text = TGS_50a
        GP6B2.Image = HFStart.GSeGiR
        GP6B2.Text = TGS_50b
        GP6B2.ForeColor = Wfb
        GP6B3.Image = HFStart.GSeGiR
        GP6B3.Text = TGS_50c
        GP6B3.ForeColor = Wfb
        GP6B4.Image = HFStart.GSeGiR
        GP6B4.Text = TGS_50d
        GP6B4.ForeColor = Wfb
        If Glvar.GP6SDai = "a" Then
            GP6B2.Image = HFStart.GSeGaR
            GP6B2.ForeColor = Bgw
        End If
        If Glvar.GP6adai = "a" Then
            GP6B3.Image = HFStart.GSeGaR
            GP6B3.ForeColor = Bgw
        End If
        If Glvar.GP6Heai = "a" Then
            GP6B4.Image = HFStart.GSeGaR
            GP6B4.ForeColor = Bgw
        End If
        ' GP6B1 reads its own flag GP6Smai only when Smmdlng is "a". Otherwise it shows the GSeGiR
        ' image with Vbsf whatever GP6Smai holds.
        If Glvar.Smmdlng = "a" Then
            GP6B1.Image = HFStart.GSeGiR
            GP6B1.ForeColor = Wfb
            If Glvar.GP6Smai = "a" Then
                GP6B1.Image = HFStart.GSeGaR
                GP6B1.ForeColor = Bgw
            End If
        Else
            GP6B1.Image = HFStart.GSeGiR
            GP6B1.ForeColor = Vbsf
        End If

        GP7L1.Text = TGS_60a
        ' GP7L2 and GP7L3 print whole numbers with the "###0" format followed by TGS_60b, so 0
        ' still shows as "0".
        GP7L2.Text = Format$(Glvar.GP7klO, "###0") + " " + TGS_60b
        GP7L3.Text = Format$(Glvar.GP7llO, "###0") + " " + TGS_60b
        GP7L8.Text = TGS_60c
        GP7L10.Text = TGS_60c
        GP7B1.Image = HFStart.GSeGiR
        GP7B1.ForeColor = Wfb
        ' The "###" format prints nothing for a value of 0, so a button whose stored value is 0
        ' shows empty text. GP7L9 and GP7L12 below behave the same way.
        GP7B1.Text = Format$(Glvar.GP7B1O, "###")
        GP7B2.Image = HFStart.GSeGiR
        GP7B2.ForeColor = Wfb
        GP7B2.Text = Format$(Glvar.GP7B2O, "###")
        GP7B3.Image = HFStart.GSeGiR
        GP7B3.ForeColor = Wfb
        GP7B3.Text = Format$(Glvar.GP7B3O, "###")
        GP7B4.Image = HFStart.GSeGiR
        GP7B4.ForeColor = Wfb
        GP7B4.Text = Format$(Glvar.GP7B4O, "###")
        If Glvar.GP7B1F = "a" Then
            GP7B1.Image = HFStart.GSeGaR
            GP7B1.ForeColor = Bgw
        End If
        If Glvar.GP7B2F = "a" Then
            GP7B2.Image = HFStart.GSeGaR
            GP7B2.ForeColor = Bgw
        End If
        If Glvar.GP7B3F = "a" Then
            GP7B3.Image = HFStart.GSeGaR
            GP7B3.ForeColor = Bgw
        End If
        If Glvar.GP7B4F = "a" Then
            GP7B4.Image = HFStart.GSeGaR
            GP7B4.ForeColor = Bgw
        End If
        ' The text colour of GP7L14 and GP7L15 comes from Glvar.Vsf, not from the scheme colours.
        GP7L9.Text = Format$(Glvar.Gdmx, "###")
        GP7L12.Text = Format$(Glvar.Gdmn, "###")
        GP7L14.Text = TGS_60d
        GP7L14.ForeColor = Glvar.Vsf
        GP7L15.Text = TGS_60e
        GP7L15.ForeColor = Glvar.Vsf

        ' The "##0.00" format always gives two decimals and at least one integer digit, so 1.5
        ' shows as "1.50" and 0.25 as "0.25".
        GP7L4.Text = Format$(Glvar.GP7IVEk, "##0.00") + TGS_60f
        GP7L5.Text = Format$(Glvar.GP7IVEl, "##0.00") + TGS_60f
        GP7L6.Text = Format$(Glvar.GP7IVAk, "##0.00") + TGS_60fa
        GP7L7.Text = Format$(Glvar.GP7IVAl, "##0.00") + TGS_60fa

        GP8L1.Text = TGS_70a
        GP8L5.Text = TGS_70b
        GP8L5.ForeColor = Glvar.Vsf
        ' The stored GP8WO and GP8WU values are shown divided by 10 and without decimals, so 130
        ' shows as "13". A stored 0 shows as empty text because of the "###" format.
        GP8L2.Text = Format$(Glvar.GP8WO / 10, "###")
        GP8L4.Text = Format$(Glvar.GP8WU / 10, "###")

        GP9TVAR.TextAlign = HorizontalAlignment.Center

        GP9BLE.Text = TGS_80a
        GP9BEE.Text = TGS_80b
        GP9BEVf.Text = TGS_80c
        GP9BLVf.Text = TGS_80d
        GP9BLE.Image = HFStart.GSeGiR
        GP9BEE.Image = HFStart.GSeGiR
        GP9BEVf.Image = HFStart.GSeGiR
        GP9BLVf.Image = HFStart.GSeGiR
        GP9BLE.ForeColor = Wfb
        GP9BEE.ForeColor = Wfb
        GP9BEVf.ForeColor = Wfb
        GP9BLVf.ForeColor = Wfb
        ' One flag, GP9BFlLE, drives the GP9BLE/GP9BEE pair. "a" highlights GP9BLE and "i"
        ' highlights GP9BEE, so at most one of the two is marked.
        If Glvar.GP9BFlLE = "a" Then
            GP9BLE.Image = HFStart.GSeGaR
            GP9BLE.ForeColor = Bgw
        End If
        If Glvar.GP9BFlLE = "i" Then
            GP9BEE.Image = HFStart.GSeGaR
            GP9BEE.ForeColor = Bgw
        End If
        If Glvar.GP9BFlEVf = "a" Then
            GP9BEVf.Image = HFStart.GSeGaR
            GP9BEVf.ForeColor = Bgw
        End If
        If Glvar.GP9BFlEVf = "i" Then
            GP9BLVf.Image = HFStart.GSeGaR
            GP9BLVf.ForeColor = Bgw
        End If
        ' Import from a0prgbe and a0prgbp
        GP9LE.Text = DItS(Glvar.GP9LEi, 7)
        GP9EE.Text = DItS(Glvar.GP9EEi, 7)
        GP9EVf.Text = DItS(Glvar.GP9EVfi, 7)
        GP9LVf.Text = DItS(Glvar.GP9LVfi, 7)
        GP9Info.Text = GP9Itxt
        GP9LStepr.Text = NKTb(Glvar.Estepdifferenz, 2, 4)
        ' The stepper label uses VfbrN for zero and positive differences and VDMFb for negative
        ' ones.
        If Glvar.Estepdifferenz >= 0 Then GP9LStepr.ForeColor = VfbrN Else GP9LStepr.ForeColor = VDMFb

        ' Values under 100000 in magnitude keep two decimals and larger ones none. For example,
        ' 1234.5 shows as "1234.50" and -250000.4 as "-250000".
        If Math.Abs(Glvar.EVortrag) < 100000 Then
            GP9LVtg.Text = Format$(Glvar.EVortrag, "0.00")
        Else
            GP9LVtg.Text = Format$(Glvar.EVortrag, "0")
        End If
        ' The sign colouring applies only when GP9FlVtg is "a". Otherwise the value is shown in
        ' Vbsf whatever its sign.
        If Glvar.GP9FlVtg = "a" Then
            If Glvar.EVortrag >= 0 Then GP9LVtg.ForeColor = VfbrN Else GP9LVtg.ForeColor = VDMFb
        Else
            GP9LVtg.ForeColor = Vbsf
        End If

        GP9LHi.Text = Glvar.GP9MUHi

        GP9BnO.Text = T_98
        ' AdvmFl "u" shows GP9BnO in Vbsf, "a" highlights it, and any other value shows the plain
        ' GSeGiR and Wfb look.
        If Glvar.AdvmFl = "u" Then
            GP9BnO.Image = HFStart.GSeGiR
            GP9BnO.ForeColor = Vbsf
        Else
            GP9BnO.Image = HFStart.GSeGiR
            GP9BnO.ForeColor = Wfb
            If Glvar.AdvmFl = "a" Then
                GP9BnO.Image = HFStart.GSeGaR
                GP9BnO.ForeColor = Bgw
            End If
        End If

        ' A GDhDfkt of -1 or less means no code is shown. The label is blanked in Vbsf, and if
        ' GP9FlDh is "a" it gets the GP9LBcg back colour; otherwise it gets the "-  -  -"
        ' placeholder.
        If Glvar.GDhDfkt <= -1 Then ' Kann nachher raus !!
            GP9LDh.Text = " "
            GP9LDh.ForeColor = Vbsf

            If Glvar.GP9FlDh = "a" Then
                GP9LDh.BackColor = GP9LBcg
            Else
                GP9LDh.Text = "-  -  -"
                ' The placeholder's back colour follows GP4linai so it matches the scheme: PG9Tl
                ' for the image scheme and VDMCg for the bordered one.
                If Glvar.GP4linai = "a" Then
                    GP9LDh.BackColor = PG9Tl
                Else
                    GP9LDh.BackColor = VDMCg
                End If
            End If
        Else
            Dim bx41, bx42 As String
            bx41 = ""
            bx42 = "0.00"
            ' Codes 1 to 5 each give a two-letter prefix. Any other non-negative code, such as 0
            ' or 6, leaves the prefix empty, so only the number follows the two spaces.
            If Glvar.GDhDfkt = 1 Then bx41 = "Si"
            If Glvar.GDhDfkt = 2 Then bx41 = "Sm"
            If Glvar.GDhDfkt = 3 Then bx41 = "3D"
            If Glvar.GDhDfkt = 4 Then bx41 = "He"
            If Glvar.GDhDfkt = 5 Then bx41 = "Rt"
            ' GDhDfk keeps two decimals below 1000 in magnitude and none above. With code 3 and
            ' 12.3, the label reads "3D  12.30"; with code 3 and 1500.7, it reads "3D  1501".
            If Math.Abs(Glvar.GDhDfk) >= 1000 Then bx42 = "0"

            bx41 = bx41 & "  " & Format$(Glvar.GDhDfk, bx42)
            GP9LDh.Text = bx41
            GP9LDh.ForeColor = Bgw
            ' A shown code always uses Bgw on GP9LBcr, overriding the back colour set by whichever
            ' scheme was applied.
            GP9LDh.BackColor = GP9LBcr

        End If

        GP9Kann.Text = TGS_90j
        ' GP9Kann and GP9Tb1 appear only when GAVf is "m" and GP9BFlEVf is "i". The text box then
        ' shows GP9Tb1k with two decimals on Bgb, overriding the back colour from the styling
        ' block.
        If Glvar.GAVf = "m" And Glvar.GP9BFlEVf = "i" Then
            GP9Kann.Visible = True
            GP9Tb1.Visible = True
            GP9Tb1.Text = Format$(Glvar.GP9Tb1k, "#####0.00")
            GP9Tb1.BackColor = Bgb
        Else
            GP9Kann.Visible = False
            GP9Tb1.Visible = False
        End If

        GP9BGd.Text = TGS_90m
        GP9BGd.Image = HFStart.GSeGiR
        GP9BGd.ForeColor = Wfb
        GP9BGZg.Text = TGS_90n
        GP9BGZg.Image = HFStart.GSeGiR
        GP9BGZg.ForeColor = Wfb
        GP9BGZk.Text = TGS_90o
        GP9BGZk.Image = HFStart.GSeGiR
        GP9BGZk.ForeColor = Wfb
        ' GP9BFlZoom selects at most one of the three zoom buttons: "d", "g" or "k". Any other
        ' value leaves all three in the "i" look.
        If Glvar.GP9BFlZoom = "d" Then
            GP9BGd.Image = HFStart.GSeGaR
            GP9BGd.ForeColor = Bgw
        End If
        If Glvar.GP9BFlZoom = "g" Then
            GP9BGZg.Image = HFStart.GSeGaR
            GP9BGZg.ForeColor = Bgw
        End If
        If Glvar.GP9BFlZoom = "k" Then
            GP9BGZk.Image = HFStart.GSeGaR
            GP9BGZk.ForeColor = Bgw
        End If

        GP9BBer.Text = TGS_90l
        GP9BBer.Image = HFStart.GSeGiR
        GP9BBer.ForeColor = Wfb
        GP9BSM.Text = TGS_100a
        GP9BSM.Image = HFStart.GSeGiR
        GP9BSM.ForeColor = Wfb
        GP9BSmsm.Text = TGS_100h
        GP9BSmsm.Image = HFStart.GSeGiR
        GP9BSmsm.ForeColor = Wfb
        GP9BAPI.Text = TGS_100b
        GP9BAPI.Image = HFStart.GSeGiR
        GP9BAPI.ForeColor = Wfb
        GP9BMov.Text = TGS_100c
        GP9BMov.Image = HFStart.GSeGiR
        GP9BMov.ForeColor = Wfb
        GP9BSml.Text = TGS_100d
        GP9BSml.Image = HFStart.GSeGiR
        GP9BSml.ForeColor = Wfb
        GP9BArb.Text = TGS_100e
        GP9BArb.Image = HFStart.GSeGiR
        GP9BArb.ForeColor = Wfb
        GP9BAS.Text = TGS_100f
        GP9BAS.Image = HFStart.GSeGiR
        GP9BAS.ForeColor = Wfb
        ' With GP9BFlVtf "i", the text is always TGS_100g. Otherwise GP9FlVT "V" picks TGS_100g
        ' and any other value picks TGS_100g1, and GP9LWb is cleared in that case as well.
        If Glvar.GP9BFlVtf = "i" Then    ' Drop of "&Vtf" Label      ' Add "Teilaquise"
            GP9BVtf.Text = TGS_100g
        Else
            If Glvar.GP9FlVT = "V" Then
                GP9BVtf.Text = TGS_100g
            Else
                GP9BVtf.Text = TGS_100g1
            End If
            GP9LWb.Text = ""   ' Riskier Place, Else not possible
        End If
        GP9BVtf.Image = HFStart.GSeGiR
        GP9BVtf.ForeColor = Wfb
        GP9BSnl.Text = TGS_110a
        GP9BSnl.Image = HFStart.GSeGiR
        GP9BSnl.ForeColor = Wfb
        GP9BSns.Text = TGS_110b
        GP9BSns.Image = HFStart.GSeGiR
        GP9BSns.ForeColor = Wfb
        GP9BAW.Text = TGS_110c
        GP9BAW.Image = HFStart.GSeGiR
        GP9BAW.ForeColor = Wfb
        GP9BCopy.Text = TGS_110d
        GP9BCopy.Image = HFStart.GSeGiR
        GP9BCopy.ForeColor = Wfb
        GP9BStIm.Text = TGS_110e
        GP9BStIm.Image = HFStart.GSeGiR
        GP9BStIm.ForeColor = Wfb
        GP9BDld.Text = TGS_110f
        GP9BDld.Image = HFStart.GSeGiR
        GP9BDld.ForeColor = Wfb
        GP9BDAe.Text = TGS_110g
        GP9BDAe.Image = HFStart.GSeGiR
        GP9BDAe.ForeColor = Wfb
        GP9BVtg.Text = TGS_110h
        GP9BVtg.Image = HFStart.GSeGiR
        GP9BVtg.ForeColor = Wfb
        GP9BDh.Text = TGS_110i
        GP9BDh.Image = HFStart.GSeGiR
        GP9BDh.ForeColor = Wfb
        GP9BDiv.Text = TGS_110j
        GP9BDiv.Image = HFStart.GSeGiR
        GP9BDiv.ForeColor = Wfb
        GP9BGr.Text = TGS_110k
        GP9BGr.Image = HFStart.GSeGiR
        GP9BGr.ForeColor = Wfb
        GP9BWb.Text = TGS_110l
        GP9BWb.Image = HFStart.GSeGiR
        GP9BWb.ForeColor = Wfb
        GP9BVAR.Text = TGS_110m
        GP9BVAR.Image = HFStart.GSeGiR
        GP9BVAR.ForeColor = Wfb

        If Glvar.GP9FlSM = "a" Then
            GP9BSM.Image = HFStart.GSeGaR
            GP9BSM.ForeColor = Bgw
        End If
        If Glvar.GP9FlSml = "a" Then
            GP9BSml.Image = HFStart.GSeGaR
            GP9BSml.ForeColor = Bgw
        End If
        If Glvar.GP9FlMov = "a" Then
            GP9BMov.Image = HFStart.GSeGaR
            GP9BMov.ForeColor = Bgw
        End If
        If Glvar.GP9FlAPI = "a" Or Glvar.GP9FlAPI = "p" Then            ' Hier api + parziell melden
            GP9BAPI.Image = HFStart.GSeGaR
            GP9BAPI.ForeColor = Bgw
        End If
        If Glvar.GP9BFlArb = "a" Then
            GP9BArb.Image = HFStart.GSeGaR
            GP9BArb.ForeColor = Bgw
        End If
        ' GP9BAS is highlighted only if GP9BFlArb is also "a", so its own flag has no visible
        ' effect while GP9BArb is off.
        If Glvar.GP9BFlAS = "a" And Glvar.GP9BFlArb = "a" Then
            GP9BAS.Image = HFStart.GSeGaR
            GP9BAS.ForeColor = Bgw
        End If
        If Glvar.GP9BFlVtf = "a" Then
            GP9BVtf.Image = HFStart.GSeGaR
            GP9BVtf.ForeColor = Bgw
        End If
        If Glvar.GP9BFlSnl = "a" Then
            GP9BSnl.Image = HFStart.GSeGaR
            GP9BSnl.ForeColor = Bgw
        End If
        If Glvar.GP9BFlSns = "a" Then   ' 0412
            GP9BSns.Image = HFStart.GSeGaR
            GP9BSns.ForeColor = Bgw
        End If

        If Glvar.GP9FlAw = "a" Then
            GP9BAW.Image = HFStart.GSeGaR
            GP9BAW.ForeColor = Bgw
        End If
        If Glvar.GP9FlCopy = "a" Then
            GP9BCopy.Image = HFStart.GSeGaR
            GP9BCopy.ForeColor = Bgw
        End If
        If Glvar.GP9FlStIm = "a" Then
            GP9BStIm.Image = HFStart.GSeGaR
            GP9BStIm.ForeColor = Bgw
        End If
        If Glvar.GP9FlDld = "a" Then
            GP9BDld.Image = HFStart.GSeGaR
            GP9BDld.ForeColor = Bgw
        End If
        If Glvar.GP9FlDAe = "a" Then
            GP9BDAe.Image = HFStart.GSeGaR
            GP9BDAe.ForeColor = Bgw
        End If
        If Glvar.GP9FlVtg = "a" Then
            GP9BVtg.Image = HFStart.GSeGaR
            GP9BVtg.ForeColor = Bgw
        End If
        If Glvar.GP9FlDh = "a" Then
            GP9BDh.Image = HFStart.GSeGaR
            GP9BDh.ForeColor = Bgw
        End If
        ' This check runs after GP9BDh's own flag. When GP4Fkai is "i", it replaces even the Bgw
        ' of a highlighted button with Vbsf, while the GSeGaR image stays.
        If Glvar.GP4Fkai = "i" Then
            GP9BDh.ForeColor = Vbsf
        End If
        If Glvar.GP9FlDiv = "a" Then
            GP9BDiv.Image = HFStart.GSeGaR
            GP9BDiv.ForeColor = Bgw
        End If
        If Glvar.GP9BFlGr = "a" Then
            GP9BGr.Image = HFStart.GSeGaR
            GP9BGr.ForeColor = Bgw
        End If
        If Glvar.GP9BFlWb = "a" Then
            GP9BWb.Image = HFStart.GSeGaR
            GP9BWb.ForeColor = Bgw
        End If

        If Glvar.GP9BFlVAR = "a" Then
            GP9BVAR.Image = HFStart.GSeGaR
            GP9BVAR.ForeColor = Bgw
        End If

        ' GP9BSmsm reads its own flag GP9FlSmsm only while GP9FlSml is "a". Otherwise it is shown
        ' in Vbsf.
        If Glvar.GP9FlSml = "a" Then
            GP9BSmsm.Image = HFStart.GSeGiR
            GP9BSmsm.ForeColor = Wfb
            If Glvar.GP9FlSmsm = "a" Then
                GP9BSmsm.Image = HFStart.GSeGaR
                GP9BSmsm.ForeColor = Bgw
            End If
        Else
            GP9BSmsm.Image = HFStart.GSeGiR
            GP9BSmsm.ForeColor = Vbsf
        End If

        ' GP9BBer reads GP9BFlBer only if at least one of GP9FlSml, GP6Smai or GP6Heai is "a".
        ' With none of them it is shown in Vbsf.
        If Glvar.GP9FlSml = "a" Or Glvar.GP6Smai = "a" Or Glvar.GP6Heai = "a" Then
            GP9BBer.Image = HFStart.GSeGiR
            GP9BBer.ForeColor = Wfb
            If Glvar.GP9BFlBer = "a" Then
                GP9BBer.Image = HFStart.GSeGaR
                GP9BBer.ForeColor = Bgw
            End If
        Else
            GP9BBer.Image = HFStart.GSeGiR
            GP9BBer.ForeColor = Vbsf
        End If


        '02-13-21 - 2223
        'Buttons Up_Down_Stepper      - Label 02-39-21-xxx für Buttons UP und Dn
        'Label 02-39-21-1ba für Stepperwahl Up und Dn Buttons
        GP9Stup.Image = HFStart.up1aR
        ' The stepper arrows always get the same up and down images. The following line colours
        ' GP9Stwg with GP9StWgg when EDVstrtg is exactly "ident", and with GP9StWgr for any other
        ' text.
        GP9Stdn.Image = HFStart.down1aR
        'Label 02-39-21-2ab für Stepperwahl Text           - Label 02-39-21-xxx für Buttons TextUP und Dn
        If Glvar.EDVstrtg = "ident" Then GP9Stwg.BackColor = GP9StWgg Else GP9Stwg.BackColor = GP9StWgr
        ' Buttons Up_Down_Holdinterval           - Label 02-38-xx für Teil (rechts) oben Holdinterval
        GP9Hiup.Image = HFStart.up1aR
        GP9Hidn.Image = HFStart.down1aR
        ' GP9LGr and GP9LWb are emptied when their button flags are "i". For any other value their
        ' text is left as other code set it.
        If Glvar.GP9BFlGr = "i" Then GP9LGr.Text = ""
        If Glvar.GP9BFlWb = "i" Then GP9LWb.Text = ""

        ' When GP9BFlVAR is "i", GP9TVAR is emptied. Otherwise it shows either a built summary or
        ' the preset text GP9BtxVAR.
        If Glvar.GP9BFlVAR = "i" Then
            GP9TVAR.Text = ""
        Else
            Dim Tx As String = "  ", m, m2 As String
            ' GP9BphVAR "p" shows the text in VDMSt and any other value in GP9LFCH. This also
            ' replaces the fore colour given by the styling block.
            If Glvar.GP9BphVAR = "p" Then GP9TVAR.ForeColor = VDMSt Else GP9TVAR.ForeColor = GP9LFCH    'parziell
            If Glvar.GP9BFlVAR = "i" Then Glvar.GP9BtxVAR = ""          ' Licensing VR
            If Glvar.GP9BtxVAR = "" Then
                ' The summary starts with "c " and GP9BCVAR padded to two integer digits, so 5.5
                ' gives "c 05.50". The middle value has two decimals below 1000, none above, and "
                ' -  -  -" below 0.01.
                m = "c " & Format$(Glvar.GP9BCVAR, "00.00")
                If Glvar.GP9BMVAR < 1000 Then m2 = Tx + Format$(Glvar.GP9BMVAR, "0.00") Else m2 = Tx + Format$(Glvar.GP9BMVAR, "0")
                If Glvar.GP9BMVAR < 0.01 Then m2 = " -  -  -"

                Dim vr As String
                ' The last value follows the same 1000 threshold on its magnitude and is left out
                ' entirely below 0.01. For example, C 5.5, M 12.3 and V -0.5 give "c 05.50  12.30
                ' -0.50".
                If Math.Abs(Glvar.GP9BVVAR) < 1000 Then vr = "  " + Format$(Glvar.GP9BVVAR, "0.00") Else vr = "  " + Format$(Glvar.GP9BVVAR, "0")
                If Math.Abs(Glvar.GP9BVVAR) < 0.01 Then vr = ""
                GP9TVAR.Text = m + m2 + vr
            Else
                ' A non-empty GP9BtxVAR is shown exactly as stored, and none of the three numbers
                ' is used.
                GP9TVAR.Text = Glvar.GP9BtxVAR
            End If
        End If

        ' Here update if module is API authenticated
        ' None wird hier n.U. und a in OTvlres gestzt
        If Glvar.APIpermanent > 0 Then
            GP9BAPI.Image = HFStart.GSeGaR
            GP9BAPI.ForeColor = Bgw
        End If

    End Sub


End Class
