Option Explicit On
Imports System
Imports System.Drawing.Drawing2D
Imports System.Math

Partial Module Modul_Berechnung_Nichtwohnbau_18599
    ''' <summary>
    ''' Assesses every combination of zone 1 to 3, part group (opaque, transparent, skylight strip)
    ''' and the five BEG levels 100, 85, 70, 55 and 40. For each one it stores a limit, a pass or
    ''' fail verdict and a localized text. Results are written only into VB_Allgemein.Bewertung.KfW.
    ''' Actual values and areas are read from VB_Allgemein.Bewertung, and limits from
    ''' VB_Allgemein.Nichtwohnbau_U_Durchschnitt, so both must already hold the current building's
    ''' figures before this runs. Flaeche is only tested for being above zero; its size enters no
    ''' result.
    ''' </summary>
    Public Sub Berechnen_NWB_18599_Bewertung_Durchschnitt_BEG_Gebaeude(Flaeche As Single)

        ' Every field is reset before anything is assessed, so no result from an earlier call
        ' survives. Without this reset, a group whose area has since dropped to zero, or a
        ' building whose Flaeche is now zero or less, would keep its old limit, text and verdict.
        ' That is because the branches below only write groups that have area.
        VB_Allgemein.Bewertung.KfW.U_Durchschnitt_Solltemp_1_Opak_BEG_100_zul = 0.0#
        ' The limits of one group are reset in the level order 100, 85, 70, 55, 40, which is also
        ' the order of the copy and of the five tests further down. A level added to or removed
        ' from a group has to appear in all three places. A limit that is reset here but never
        ' copied would read 0 after every call.
        VB_Allgemein.Bewertung.KfW.U_Durchschnitt_Solltemp_1_Opak_BEG_85_zul = 0.0#
        VB_Allgemein.Bewertung.KfW.U_Durchschnitt_Solltemp_1_Opak_BEG_70_zul = 0.0#
        VB_Allgemein.Bewertung.KfW.U_Durchschnitt_Solltemp_1_Opak_BEG_55_zul = 0.0#
        VB_Allgemein.Bewertung.KfW.U_Durchschnitt_Solltemp_1_Opak_BEG_40_zul = 0.0#

        ' The text stays as set here for any group skipped below. Every assessed group gets a text
        ' from MySprache in either branch of its comparison.
        VB_Allgemein.Bewertung.KfW.U_Durchschnitt_Solltemp_1_Opak_BEG_100_Bewertung_Text = ""
        ' Clearing the texts is needed as well as clearing the limits. Otherwise a report printing
        ' the text of each level would show the pass or fail wording of the previous building next
        ' to a limit of 0 and a verdict of True.
        VB_Allgemein.Bewertung.KfW.U_Durchschnitt_Solltemp_1_Opak_BEG_85_Bewertung_Text = ""
        VB_Allgemein.Bewertung.KfW.U_Durchschnitt_Solltemp_1_Opak_BEG_70_Bewertung_Text = ""
        VB_Allgemein.Bewertung.KfW.U_Durchschnitt_Solltemp_1_Opak_BEG_55_Bewertung_Text = ""
        VB_Allgemein.Bewertung.KfW.U_Durchschnitt_Solltemp_1_Opak_BEG_40_Bewertung_Text = ""

        ' The verdict starts as True, so a group that is never assessed reads as passed. To tell
        ' "passed" from "not assessed", a caller has to check the group's area or whether its text
        ' was written. This flag alone does not say.
        VB_Allgemein.Bewertung.KfW.U_Durchschnitt_Solltemp_1_Opak_BEG_100_Bewertung_Ergebnis = True
        ' Because a skipped group reads True, combining one level across all nine groups with And
        ' treats every skipped group as passed. For example, if only zone 1 opaque parts have area
        ' and they fail level 55, the nine level 55 flags combine to False solely through this
        ' group. They combine to True if it passes.
        VB_Allgemein.Bewertung.KfW.U_Durchschnitt_Solltemp_1_Opak_BEG_85_Bewertung_Ergebnis = True
        VB_Allgemein.Bewertung.KfW.U_Durchschnitt_Solltemp_1_Opak_BEG_70_Bewertung_Ergebnis = True
        VB_Allgemein.Bewertung.KfW.U_Durchschnitt_Solltemp_1_Opak_BEG_55_Bewertung_Ergebnis = True
        VB_Allgemein.Bewertung.KfW.U_Durchschnitt_Solltemp_1_Opak_BEG_40_Bewertung_Ergebnis = True

        ' The same three-part reset (limit 0, text as reset, verdict True) for the transparent
        ' parts of zone 1. Each part group of a zone is reset, and later assessed, independently
        ' of the other two.
        VB_Allgemein.Bewertung.KfW.U_Durchschnitt_Solltemp_1_Transparent_BEG_100_zul = 0.0#
        ' After a call in which zone 1 has no transparent area, these five KfW limits read 0, even
        ' though the matching limits in VB_Allgemein.Nichtwohnbau_U_Durchschnitt may hold real
        ' values. Anything that displays a limit for a skipped group from the KfW fields shows 0,
        ' not the source limit.
        VB_Allgemein.Bewertung.KfW.U_Durchschnitt_Solltemp_1_Transparent_BEG_85_zul = 0.0#
        VB_Allgemein.Bewertung.KfW.U_Durchschnitt_Solltemp_1_Transparent_BEG_70_zul = 0.0#
        VB_Allgemein.Bewertung.KfW.U_Durchschnitt_Solltemp_1_Transparent_BEG_55_zul = 0.0#
        VB_Allgemein.Bewertung.KfW.U_Durchschnitt_Solltemp_1_Transparent_BEG_40_zul = 0.0#

        ' When filled later, these texts come from the same ten settings keys, two per level, that
        ' every other group uses. An opaque and a transparent result at the same level and with
        ' the same verdict therefore carry identical wording. Only the field a text sits in tells
        ' the zone and part group.
        VB_Allgemein.Bewertung.KfW.U_Durchschnitt_Solltemp_1_Transparent_BEG_100_Bewertung_Text = ""
        VB_Allgemein.Bewertung.KfW.U_Durchschnitt_Solltemp_1_Transparent_BEG_85_Bewertung_Text = ""
        VB_Allgemein.Bewertung.KfW.U_Durchschnitt_Solltemp_1_Transparent_BEG_70_Bewertung_Text = ""
        VB_Allgemein.Bewertung.KfW.U_Durchschnitt_Solltemp_1_Transparent_BEG_55_Bewertung_Text = ""
        VB_Allgemein.Bewertung.KfW.U_Durchschnitt_Solltemp_1_Transparent_BEG_40_Bewertung_Text = ""

        ' If zone 1 has only opaque area, these five flags and the five zone 1 skylight strip
        ' flags below are still True when the method returns. That holds whatever actual
        ' transparent or skylight strip value VB_Allgemein.Bewertung holds, since the actual value
        ' of a skipped group is never read.
        VB_Allgemein.Bewertung.KfW.U_Durchschnitt_Solltemp_1_Transparent_BEG_100_Bewertung_Ergebnis = True
        VB_Allgemein.Bewertung.KfW.U_Durchschnitt_Solltemp_1_Transparent_BEG_85_Bewertung_Ergebnis = True
        VB_Allgemein.Bewertung.KfW.U_Durchschnitt_Solltemp_1_Transparent_BEG_70_Bewertung_Ergebnis = True
        VB_Allgemein.Bewertung.KfW.U_Durchschnitt_Solltemp_1_Transparent_BEG_55_Bewertung_Ergebnis = True
        VB_Allgemein.Bewertung.KfW.U_Durchschnitt_Solltemp_1_Transparent_BEG_40_Bewertung_Ergebnis = True

        ' Skylight strips of zone 1 keep their own limits and verdicts and are never merged with
        ' the transparent parts, even though both are glazed.
        VB_Allgemein.Bewertung.KfW.U_Durchschnitt_Solltemp_1_Lichtband_BEG_100_zul = 0.0#
        ' Each group has fifteen fields: five limits, five texts and five verdicts. With three
        ' zones and three part groups, this section makes 135 assignments. All of them run before
        ' the Flaeche test, because that test can skip the whole assessment, and the reset is then
        ' the only write.
        VB_Allgemein.Bewertung.KfW.U_Durchschnitt_Solltemp_1_Lichtband_BEG_85_zul = 0.0#
        VB_Allgemein.Bewertung.KfW.U_Durchschnitt_Solltemp_1_Lichtband_BEG_70_zul = 0.0#
        VB_Allgemein.Bewertung.KfW.U_Durchschnitt_Solltemp_1_Lichtband_BEG_55_zul = 0.0#
        VB_Allgemein.Bewertung.KfW.U_Durchschnitt_Solltemp_1_Lichtband_BEG_40_zul = 0.0#

        ' These texts keep their reset value until a positive zone 1 skylight strip area brings
        ' the group into the assessment. Opaque or transparent area in zone 1 never writes them.
        VB_Allgemein.Bewertung.KfW.U_Durchschnitt_Solltemp_1_Lichtband_BEG_100_Bewertung_Text = ""
        VB_Allgemein.Bewertung.KfW.U_Durchschnitt_Solltemp_1_Lichtband_BEG_85_Bewertung_Text = ""
        VB_Allgemein.Bewertung.KfW.U_Durchschnitt_Solltemp_1_Lichtband_BEG_70_Bewertung_Text = ""
        VB_Allgemein.Bewertung.KfW.U_Durchschnitt_Solltemp_1_Lichtband_BEG_55_Bewertung_Text = ""
        VB_Allgemein.Bewertung.KfW.U_Durchschnitt_Solltemp_1_Lichtband_BEG_40_Bewertung_Text = ""

        ' A skylight strip area that is negative is treated like zero. The area test below is a
        ' plain greater-than-zero check, so these flags stay True and no limit is copied.
        VB_Allgemein.Bewertung.KfW.U_Durchschnitt_Solltemp_1_Lichtband_BEG_100_Bewertung_Ergebnis = True
        VB_Allgemein.Bewertung.KfW.U_Durchschnitt_Solltemp_1_Lichtband_BEG_85_Bewertung_Ergebnis = True
        VB_Allgemein.Bewertung.KfW.U_Durchschnitt_Solltemp_1_Lichtband_BEG_70_Bewertung_Ergebnis = True
        VB_Allgemein.Bewertung.KfW.U_Durchschnitt_Solltemp_1_Lichtband_BEG_55_Bewertung_Ergebnis = True
        VB_Allgemein.Bewertung.KfW.U_Durchschnitt_Solltemp_1_Lichtband_BEG_40_Bewertung_Ergebnis = True

        ' Zone 2 fields are reset here, although zone 2 is assessed last further down. The order
        ' of the resets does not matter, because each field is written by exactly one block below.
        VB_Allgemein.Bewertung.KfW.U_Durchschnitt_Solltemp_2_Opak_BEG_100_zul = 0.0#
        ' If zone 2 had area in the previous call and has none now, this reset is the only thing
        ' that stops the earlier zone 2 limits from still being reported.
        VB_Allgemein.Bewertung.KfW.U_Durchschnitt_Solltemp_2_Opak_BEG_85_zul = 0.0#
        VB_Allgemein.Bewertung.KfW.U_Durchschnitt_Solltemp_2_Opak_BEG_70_zul = 0.0#
        VB_Allgemein.Bewertung.KfW.U_Durchschnitt_Solltemp_2_Opak_BEG_55_zul = 0.0#
        VB_Allgemein.Bewertung.KfW.U_Durchschnitt_Solltemp_2_Opak_BEG_40_zul = 0.0#

        ' If MySprache raises an exception while an earlier group is being assessed, the method
        ' stops there. Because all resets run first, the zone 2 fields, which are assessed last,
        ' then hold the reset state rather than the previous call's results. Groups already
        ' assessed in this call keep their new values.
        VB_Allgemein.Bewertung.KfW.U_Durchschnitt_Solltemp_2_Opak_BEG_100_Bewertung_Text = ""
        VB_Allgemein.Bewertung.KfW.U_Durchschnitt_Solltemp_2_Opak_BEG_85_Bewertung_Text = ""
        VB_Allgemein.Bewertung.KfW.U_Durchschnitt_Solltemp_2_Opak_BEG_70_Bewertung_Text = ""
        VB_Allgemein.Bewertung.KfW.U_Durchschnitt_Solltemp_2_Opak_BEG_55_Bewertung_Text = ""
        VB_Allgemein.Bewertung.KfW.U_Durchschnitt_Solltemp_2_Opak_BEG_40_Bewertung_Text = ""

        ' Zone 2 opaque verdicts start as True and change only inside the zone 2 opaque block near
        ' the end. No other block of the method writes them.
        VB_Allgemein.Bewertung.KfW.U_Durchschnitt_Solltemp_2_Opak_BEG_100_Bewertung_Ergebnis = True
        VB_Allgemein.Bewertung.KfW.U_Durchschnitt_Solltemp_2_Opak_BEG_85_Bewertung_Ergebnis = True
        VB_Allgemein.Bewertung.KfW.U_Durchschnitt_Solltemp_2_Opak_BEG_70_Bewertung_Ergebnis = True
        VB_Allgemein.Bewertung.KfW.U_Durchschnitt_Solltemp_2_Opak_BEG_55_Bewertung_Ergebnis = True
        VB_Allgemein.Bewertung.KfW.U_Durchschnitt_Solltemp_2_Opak_BEG_40_Bewertung_Ergebnis = True

        ' A group assessed against a source limit of 0 also ends with a KfW limit of 0. Reading a
        ' KfW limit of 0 alone therefore cannot tell a skipped group from one that was tested
        ' against a zero limit.
        VB_Allgemein.Bewertung.KfW.U_Durchschnitt_Solltemp_2_Transparent_BEG_100_zul = 0.0#
        VB_Allgemein.Bewertung.KfW.U_Durchschnitt_Solltemp_2_Transparent_BEG_85_zul = 0.0#
        VB_Allgemein.Bewertung.KfW.U_Durchschnitt_Solltemp_2_Transparent_BEG_70_zul = 0.0#
        VB_Allgemein.Bewertung.KfW.U_Durchschnitt_Solltemp_2_Transparent_BEG_55_zul = 0.0#
        VB_Allgemein.Bewertung.KfW.U_Durchschnitt_Solltemp_2_Transparent_BEG_40_zul = 0.0#

        ' Each assessed group calls MySprache exactly once per level. A run that assesses all nine
        ' groups makes 45 calls, and a run with Flaeche of zero or less makes none. These zone 2
        ' transparent texts account for five of them.
        VB_Allgemein.Bewertung.KfW.U_Durchschnitt_Solltemp_2_Transparent_BEG_100_Bewertung_Text = ""
        VB_Allgemein.Bewertung.KfW.U_Durchschnitt_Solltemp_2_Transparent_BEG_85_Bewertung_Text = ""
        VB_Allgemein.Bewertung.KfW.U_Durchschnitt_Solltemp_2_Transparent_BEG_70_Bewertung_Text = ""
        VB_Allgemein.Bewertung.KfW.U_Durchschnitt_Solltemp_2_Transparent_BEG_55_Bewertung_Text = ""
        VB_Allgemein.Bewertung.KfW.U_Durchschnitt_Solltemp_2_Transparent_BEG_40_Bewertung_Text = ""

        VB_Allgemein.Bewertung.KfW.U_Durchschnitt_Solltemp_2_Transparent_BEG_100_Bewertung_Ergebnis = True
        VB_Allgemein.Bewertung.KfW.U_Durchschnitt_Solltemp_2_Transparent_BEG_85_Bewertung_Ergebnis = True
        VB_Allgemein.Bewertung.KfW.U_Durchschnitt_Solltemp_2_Transparent_BEG_70_Bewertung_Ergebnis = True
        VB_Allgemein.Bewertung.KfW.U_Durchschnitt_Solltemp_2_Transparent_BEG_55_Bewertung_Ergebnis = True
        VB_Allgemein.Bewertung.KfW.U_Durchschnitt_Solltemp_2_Transparent_BEG_40_Bewertung_Ergebnis = True

        VB_Allgemein.Bewertung.KfW.U_Durchschnitt_Solltemp_2_Lichtband_BEG_100_zul = 0.0#
        VB_Allgemein.Bewertung.KfW.U_Durchschnitt_Solltemp_2_Lichtband_BEG_85_zul = 0.0#
        VB_Allgemein.Bewertung.KfW.U_Durchschnitt_Solltemp_2_Lichtband_BEG_70_zul = 0.0#
        VB_Allgemein.Bewertung.KfW.U_Durchschnitt_Solltemp_2_Lichtband_BEG_55_zul = 0.0#
        VB_Allgemein.Bewertung.KfW.U_Durchschnitt_Solltemp_2_Lichtband_BEG_40_zul = 0.0#

        VB_Allgemein.Bewertung.KfW.U_Durchschnitt_Solltemp_2_Lichtband_BEG_100_Bewertung_Text = ""
        VB_Allgemein.Bewertung.KfW.U_Durchschnitt_Solltemp_2_Lichtband_BEG_85_Bewertung_Text = ""
        VB_Allgemein.Bewertung.KfW.U_Durchschnitt_Solltemp_2_Lichtband_BEG_70_Bewertung_Text = ""
        VB_Allgemein.Bewertung.KfW.U_Durchschnitt_Solltemp_2_Lichtband_BEG_55_Bewertung_Text = ""
        VB_Allgemein.Bewertung.KfW.U_Durchschnitt_Solltemp_2_Lichtband_BEG_40_Bewertung_Text = ""

        VB_Allgemein.Bewertung.KfW.U_Durchschnitt_Solltemp_2_Lichtband_BEG_100_Bewertung_Ergebnis = True
        VB_Allgemein.Bewertung.KfW.U_Durchschnitt_Solltemp_2_Lichtband_BEG_85_Bewertung_Ergebnis = True
        VB_Allgemein.Bewertung.KfW.U_Durchschnitt_Solltemp_2_Lichtband_BEG_70_Bewertung_Ergebnis = True
        VB_Allgemein.Bewertung.KfW.U_Durchschnitt_Solltemp_2_Lichtband_BEG_55_Bewertung_Ergebnis = True
        VB_Allgemein.Bewertung.KfW.U_Durchschnitt_Solltemp_2_Lichtband_BEG_40_Bewertung_Ergebnis = True

        ' Zone 3 reset; its assessment runs before zone 2's further down.
        VB_Allgemein.Bewertung.KfW.U_Durchschnitt_Solltemp_3_Opak_BEG_100_zul = 0.0#
        ' A building that uses fewer than three zones leaves these zone 3 opaque fields in the
        ' reset state after every call, because their only other writer is the zone 3 opaque
        ' block, which needs its own positive area.
        VB_Allgemein.Bewertung.KfW.U_Durchschnitt_Solltemp_3_Opak_BEG_85_zul = 0.0#
        VB_Allgemein.Bewertung.KfW.U_Durchschnitt_Solltemp_3_Opak_BEG_70_zul = 0.0#
        VB_Allgemein.Bewertung.KfW.U_Durchschnitt_Solltemp_3_Opak_BEG_55_zul = 0.0#
        VB_Allgemein.Bewertung.KfW.U_Durchschnitt_Solltemp_3_Opak_BEG_40_zul = 0.0#

        VB_Allgemein.Bewertung.KfW.U_Durchschnitt_Solltemp_3_Opak_BEG_100_Bewertung_Text = ""
        VB_Allgemein.Bewertung.KfW.U_Durchschnitt_Solltemp_3_Opak_BEG_85_Bewertung_Text = ""
        VB_Allgemein.Bewertung.KfW.U_Durchschnitt_Solltemp_3_Opak_BEG_70_Bewertung_Text = ""
        VB_Allgemein.Bewertung.KfW.U_Durchschnitt_Solltemp_3_Opak_BEG_55_Bewertung_Text = ""
        VB_Allgemein.Bewertung.KfW.U_Durchschnitt_Solltemp_3_Opak_BEG_40_Bewertung_Text = ""

        VB_Allgemein.Bewertung.KfW.U_Durchschnitt_Solltemp_3_Opak_BEG_100_Bewertung_Ergebnis = True
        VB_Allgemein.Bewertung.KfW.U_Durchschnitt_Solltemp_3_Opak_BEG_85_Bewertung_Ergebnis = True
        VB_Allgemein.Bewertung.KfW.U_Durchschnitt_Solltemp_3_Opak_BEG_70_Bewertung_Ergebnis = True
        VB_Allgemein.Bewertung.KfW.U_Durchschnitt_Solltemp_3_Opak_BEG_55_Bewertung_Ergebnis = True
        VB_Allgemein.Bewertung.KfW.U_Durchschnitt_Solltemp_3_Opak_BEG_40_Bewertung_Ergebnis = True

        VB_Allgemein.Bewertung.KfW.U_Durchschnitt_Solltemp_3_Transparent_BEG_100_zul = 0.0#
        VB_Allgemein.Bewertung.KfW.U_Durchschnitt_Solltemp_3_Transparent_BEG_85_zul = 0.0#
        VB_Allgemein.Bewertung.KfW.U_Durchschnitt_Solltemp_3_Transparent_BEG_70_zul = 0.0#
        VB_Allgemein.Bewertung.KfW.U_Durchschnitt_Solltemp_3_Transparent_BEG_55_zul = 0.0#
        VB_Allgemein.Bewertung.KfW.U_Durchschnitt_Solltemp_3_Transparent_BEG_40_zul = 0.0#

        VB_Allgemein.Bewertung.KfW.U_Durchschnitt_Solltemp_3_Transparent_BEG_100_Bewertung_Text = ""
        VB_Allgemein.Bewertung.KfW.U_Durchschnitt_Solltemp_3_Transparent_BEG_85_Bewertung_Text = ""
        VB_Allgemein.Bewertung.KfW.U_Durchschnitt_Solltemp_3_Transparent_BEG_70_Bewertung_Text = ""
        VB_Allgemein.Bewertung.KfW.U_Durchschnitt_Solltemp_3_Transparent_BEG_55_Bewertung_Text = ""
        VB_Allgemein.Bewertung.KfW.U_Durchschnitt_Solltemp_3_Transparent_BEG_40_Bewertung_Text = ""

        VB_Allgemein.Bewertung.KfW.U_Durchschnitt_Solltemp_3_Transparent_BEG_100_Bewertung_Ergebnis = True
        VB_Allgemein.Bewertung.KfW.U_Durchschnitt_Solltemp_3_Transparent_BEG_85_Bewertung_Ergebnis = True
        VB_Allgemein.Bewertung.KfW.U_Durchschnitt_Solltemp_3_Transparent_BEG_70_Bewertung_Ergebnis = True
        VB_Allgemein.Bewertung.KfW.U_Durchschnitt_Solltemp_3_Transparent_BEG_55_Bewertung_Ergebnis = True
        VB_Allgemein.Bewertung.KfW.U_Durchschnitt_Solltemp_3_Transparent_BEG_40_Bewertung_Ergebnis = True

        ' The zone 3 skylight strip fields are the last of the nine groups to be reset. Once the
        ' reset lines below have run, every KfW field the method writes has been set once.
        VB_Allgemein.Bewertung.KfW.U_Durchschnitt_Solltemp_3_Lichtband_BEG_100_zul = 0.0#
        VB_Allgemein.Bewertung.KfW.U_Durchschnitt_Solltemp_3_Lichtband_BEG_85_zul = 0.0#
        VB_Allgemein.Bewertung.KfW.U_Durchschnitt_Solltemp_3_Lichtband_BEG_70_zul = 0.0#
        VB_Allgemein.Bewertung.KfW.U_Durchschnitt_Solltemp_3_Lichtband_BEG_55_zul = 0.0#
        VB_Allgemein.Bewertung.KfW.U_Durchschnitt_Solltemp_3_Lichtband_BEG_40_zul = 0.0#

        VB_Allgemein.Bewertung.KfW.U_Durchschnitt_Solltemp_3_Lichtband_BEG_100_Bewertung_Text = ""
        VB_Allgemein.Bewertung.KfW.U_Durchschnitt_Solltemp_3_Lichtband_BEG_85_Bewertung_Text = ""
        VB_Allgemein.Bewertung.KfW.U_Durchschnitt_Solltemp_3_Lichtband_BEG_70_Bewertung_Text = ""
        VB_Allgemein.Bewertung.KfW.U_Durchschnitt_Solltemp_3_Lichtband_BEG_55_Bewertung_Text = ""
        VB_Allgemein.Bewertung.KfW.U_Durchschnitt_Solltemp_3_Lichtband_BEG_40_Bewertung_Text = ""

        ' From here on, every write in the method sits inside both the Flaeche test and one
        ' group's area test. A field is therefore written a second time in a call only when its
        ' own group is assessed.
        VB_Allgemein.Bewertung.KfW.U_Durchschnitt_Solltemp_3_Lichtband_BEG_100_Bewertung_Ergebnis = True
        VB_Allgemein.Bewertung.KfW.U_Durchschnitt_Solltemp_3_Lichtband_BEG_85_Bewertung_Ergebnis = True
        VB_Allgemein.Bewertung.KfW.U_Durchschnitt_Solltemp_3_Lichtband_BEG_70_Bewertung_Ergebnis = True
        VB_Allgemein.Bewertung.KfW.U_Durchschnitt_Solltemp_3_Lichtband_BEG_55_Bewertung_Ergebnis = True
        VB_Allgemein.Bewertung.KfW.U_Durchschnitt_Solltemp_3_Lichtband_BEG_40_Bewertung_Ergebnis = True

        ' With a building area of zero or less, nothing is assessed. Every field then keeps the
        ' reset state for all nine groups: limit 0, text as reset, verdict True.
        If Flaeche > 0 Then

            ' A group is assessed only when it has area of its own, and each of the nine groups is
            ' gated separately. A building with only opaque parts in zone 1 therefore leaves the
            ' transparent and skylight strip results of zone 1 in the reset state.
            If VB_Allgemein.Bewertung.U_Durchschnitt_Solltemp_1_Bauteilflaeche_Opak > 0 Then

                ' The limits must be copied before any comparison, because the comparisons below
                ' read this copy, not the source. If the copy came after them, every test would
                ' compare against the reset value 0, and any positive actual value would fail. The
                ' copy holds the source value as of this call; a later change to the source is not
                ' reflected until the next call.
                VB_Allgemein.Bewertung.KfW.U_Durchschnitt_Solltemp_1_Opak_BEG_100_zul = VB_Allgemein.Nichtwohnbau_U_Durchschnitt.U_Durchschnitt_Solltemp_1_Opak_BEG_100_zul
                ' All five limits are copied as a set, before any test and whatever the tests then
                ' decide. An assessed group therefore ends with all five KfW limits taken from the
                ' source, including the levels it fails.
                VB_Allgemein.Bewertung.KfW.U_Durchschnitt_Solltemp_1_Opak_BEG_85_zul = VB_Allgemein.Nichtwohnbau_U_Durchschnitt.U_Durchschnitt_Solltemp_1_Opak_BEG_85_zul
                VB_Allgemein.Bewertung.KfW.U_Durchschnitt_Solltemp_1_Opak_BEG_70_zul = VB_Allgemein.Nichtwohnbau_U_Durchschnitt.U_Durchschnitt_Solltemp_1_Opak_BEG_70_zul
                VB_Allgemein.Bewertung.KfW.U_Durchschnitt_Solltemp_1_Opak_BEG_55_zul = VB_Allgemein.Nichtwohnbau_U_Durchschnitt.U_Durchschnitt_Solltemp_1_Opak_BEG_55_zul
                VB_Allgemein.Bewertung.KfW.U_Durchschnitt_Solltemp_1_Opak_BEG_40_zul = VB_Allgemein.Nichtwohnbau_U_Durchschnitt.U_Durchschnitt_Solltemp_1_Opak_BEG_40_zul

                ' The test is a strict greater-than, so an actual value equal to the limit passes.
                ' For example, with a limit of 0.50 an actual 0.50 passes and 0.51 fails. Both
                ' branches set the text and the verdict together, so for an assessed group the two
                ' always agree.
                If VB_Allgemein.Bewertung.U_Durchschnitt_Solltemp_1_Opak_vorh > VB_Allgemein.Bewertung.KfW.U_Durchschnitt_Solltemp_1_Opak_BEG_100_zul Then
                    ' Worked case: a level 100 limit of 0.40 and an actual opaque value of 0.42.
                    ' Since 0.42 > 0.40, this branch runs, the level 100 fail wording is stored
                    ' and the verdict becomes False.
                    VB_Allgemein.Bewertung.KfW.U_Durchschnitt_Solltemp_1_Opak_BEG_100_Bewertung_Text = MySprache(My.Settings.Beschriftung_Bewertung_U_Durchschnitt_Zonen_nicht_erfuellt_BEG_100)
                    ' False is written only in fail branches like this one. The reset sets True,
                    ' and every False in the method is paired with the fail wording of the same
                    ' level and group.
                    VB_Allgemein.Bewertung.KfW.U_Durchschnitt_Solltemp_1_Opak_BEG_100_Bewertung_Ergebnis = False
                Else
                    ' The pass branch also covers an actual value of 0. A zone 1 opaque group that
                    ' has area but whose actual value was left at 0 passes every level whose limit
                    ' is 0 or more, because the area test does not look at the actual value.
                    VB_Allgemein.Bewertung.KfW.U_Durchschnitt_Solltemp_1_Opak_BEG_100_Bewertung_Text = MySprache(My.Settings.Beschriftung_Bewertung_U_Durchschnitt_Zonen_erfuellt_BEG_100)
                    ' True repeats the reset value here. What distinguishes an assessed pass from
                    ' a skipped group is the text written on the line above.
                    VB_Allgemein.Bewertung.KfW.U_Durchschnitt_Solltemp_1_Opak_BEG_100_Bewertung_Ergebnis = True
                End If

                ' Each level is compared against its own limit only. Nothing assumes the limits
                ' tighten from level 100 down to level 40. If the source limits were not ordered
                ' that way, level 40 could pass while level 55 fails, and that is exactly what
                ' would be stored.
                If VB_Allgemein.Bewertung.U_Durchschnitt_Solltemp_1_Opak_vorh > VB_Allgemein.Bewertung.KfW.U_Durchschnitt_Solltemp_1_Opak_BEG_85_zul Then
                    ' Continuing the worked case with a level 85 limit of 0.35: an actual value of
                    ' 0.36 passes level 100 at 0.40 but lands here. One group can pass one level
                    ' and fail the next in the same call.
                    VB_Allgemein.Bewertung.KfW.U_Durchschnitt_Solltemp_1_Opak_BEG_85_Bewertung_Text = MySprache(My.Settings.Beschriftung_Bewertung_U_Durchschnitt_Zonen_nicht_erfuellt_BEG_85)
                    VB_Allgemein.Bewertung.KfW.U_Durchschnitt_Solltemp_1_Opak_BEG_85_Bewertung_Ergebnis = False
                Else
                    VB_Allgemein.Bewertung.KfW.U_Durchschnitt_Solltemp_1_Opak_BEG_85_Bewertung_Text = MySprache(My.Settings.Beschriftung_Bewertung_U_Durchschnitt_Zonen_erfuellt_BEG_85)
                    VB_Allgemein.Bewertung.KfW.U_Durchschnitt_Solltemp_1_Opak_BEG_85_Bewertung_Ergebnis = True
                End If

                ' The fail and pass texts are chosen by a settings key that carries the level
                ' number. A block copied from another level needs both keys and both field names
                ' changed, or a verdict ends up next to another level's text.
                If VB_Allgemein.Bewertung.U_Durchschnitt_Solltemp_1_Opak_vorh > VB_Allgemein.Bewertung.KfW.U_Durchschnitt_Solltemp_1_Opak_BEG_70_zul Then
                    VB_Allgemein.Bewertung.KfW.U_Durchschnitt_Solltemp_1_Opak_BEG_70_Bewertung_Text = MySprache(My.Settings.Beschriftung_Bewertung_U_Durchschnitt_Zonen_nicht_erfuellt_BEG_70)
                    VB_Allgemein.Bewertung.KfW.U_Durchschnitt_Solltemp_1_Opak_BEG_70_Bewertung_Ergebnis = False
                Else
                    ' With limits of 0.40, 0.35, 0.30, 0.25 and 0.20 for levels 100 to 40 and an
                    ' actual value of 0.30, the level 70 test is false because 0.30 is not greater
                    ' than 0.30. This pass wording is therefore stored, while levels 55 and 40 of
                    ' the same example fail.
                    VB_Allgemein.Bewertung.KfW.U_Durchschnitt_Solltemp_1_Opak_BEG_70_Bewertung_Text = MySprache(My.Settings.Beschriftung_Bewertung_U_Durchschnitt_Zonen_erfuellt_BEG_70)
                    VB_Allgemein.Bewertung.KfW.U_Durchschnitt_Solltemp_1_Opak_BEG_70_Bewertung_Ergebnis = True
                End If

                ' If the source held a limit of 0, this test fails for any positive actual value.
                ' For example, a level 55 limit of 0 and an actual 0.28 store the fail wording,
                ' while the other four levels may still pass against their own limits.
                If VB_Allgemein.Bewertung.U_Durchschnitt_Solltemp_1_Opak_vorh > VB_Allgemein.Bewertung.KfW.U_Durchschnitt_Solltemp_1_Opak_BEG_55_zul Then
                    VB_Allgemein.Bewertung.KfW.U_Durchschnitt_Solltemp_1_Opak_BEG_55_Bewertung_Text = MySprache(My.Settings.Beschriftung_Bewertung_U_Durchschnitt_Zonen_nicht_erfuellt_BEG_55)
                    VB_Allgemein.Bewertung.KfW.U_Durchschnitt_Solltemp_1_Opak_BEG_55_Bewertung_Ergebnis = False
                Else
                    VB_Allgemein.Bewertung.KfW.U_Durchschnitt_Solltemp_1_Opak_BEG_55_Bewertung_Text = MySprache(My.Settings.Beschriftung_Bewertung_U_Durchschnitt_Zonen_erfuellt_BEG_55)
                    VB_Allgemein.Bewertung.KfW.U_Durchschnitt_Solltemp_1_Opak_BEG_55_Bewertung_Ergebnis = True
                End If

                ' The last level is tested like the others; one level failing does not stop or
                ' change the tests of the remaining levels.
                If VB_Allgemein.Bewertung.U_Durchschnitt_Solltemp_1_Opak_vorh > VB_Allgemein.Bewertung.KfW.U_Durchschnitt_Solltemp_1_Opak_BEG_40_zul Then
                    ' At level 40 the fail branch stores the level 40 wording only. A group that
                    ' fails every level ends with five False verdicts and five fail texts, each
                    ' tied to its own level.
                    VB_Allgemein.Bewertung.KfW.U_Durchschnitt_Solltemp_1_Opak_BEG_40_Bewertung_Text = MySprache(My.Settings.Beschriftung_Bewertung_U_Durchschnitt_Zonen_nicht_erfuellt_BEG_40)
                    VB_Allgemein.Bewertung.KfW.U_Durchschnitt_Solltemp_1_Opak_BEG_40_Bewertung_Ergebnis = False
                Else
                    VB_Allgemein.Bewertung.KfW.U_Durchschnitt_Solltemp_1_Opak_BEG_40_Bewertung_Text = MySprache(My.Settings.Beschriftung_Bewertung_U_Durchschnitt_Zonen_erfuellt_BEG_40)
                    VB_Allgemein.Bewertung.KfW.U_Durchschnitt_Solltemp_1_Opak_BEG_40_Bewertung_Ergebnis = True
                End If


            End If

            ' Transparent parts of zone 1 are gated on their own area, independent of whether zone
            ' 1 has opaque area.
            If VB_Allgemein.Bewertung.U_Durchschnitt_Solltemp_1_Bauteilflaeche_Transparent > 0 Then


                ' As with the opaque group, the copy must precede the comparisons below, which
                ' read the KfW fields rather than the source.
                VB_Allgemein.Bewertung.KfW.U_Durchschnitt_Solltemp_1_Transparent_BEG_100_zul = VB_Allgemein.Nichtwohnbau_U_Durchschnitt.U_Durchschnitt_Solltemp_1_Transparent_BEG_100_zul
                ' Transparent limits are read from their own source fields, so zone 1 opaque and
                ' transparent parts at the same level are tested against separate numbers. Filling
                ' only the opaque limits in the source leaves these copies at whatever the
                ' transparent source fields hold.
                VB_Allgemein.Bewertung.KfW.U_Durchschnitt_Solltemp_1_Transparent_BEG_85_zul = VB_Allgemein.Nichtwohnbau_U_Durchschnitt.U_Durchschnitt_Solltemp_1_Transparent_BEG_85_zul
                VB_Allgemein.Bewertung.KfW.U_Durchschnitt_Solltemp_1_Transparent_BEG_70_zul = VB_Allgemein.Nichtwohnbau_U_Durchschnitt.U_Durchschnitt_Solltemp_1_Transparent_BEG_70_zul
                VB_Allgemein.Bewertung.KfW.U_Durchschnitt_Solltemp_1_Transparent_BEG_55_zul = VB_Allgemein.Nichtwohnbau_U_Durchschnitt.U_Durchschnitt_Solltemp_1_Transparent_BEG_55_zul
                VB_Allgemein.Bewertung.KfW.U_Durchschnitt_Solltemp_1_Transparent_BEG_40_zul = VB_Allgemein.Nichtwohnbau_U_Durchschnitt.U_Durchschnitt_Solltemp_1_Transparent_BEG_40_zul

                ' Strict greater-than again: an actual transparent value equal to the limit passes
                ' at this level.
                If VB_Allgemein.Bewertung.U_Durchschnitt_Solltemp_1_Transparent_vorh > VB_Allgemein.Bewertung.KfW.U_Durchschnitt_Solltemp_1_Transparent_BEG_100_zul Then
                    ' If these fields are floating-point numbers, a NaN actual value makes this
                    ' greater-than test false. The Else branch then runs and the level counts as
                    ' passed. The same holds for the other four levels and for every group.
                    VB_Allgemein.Bewertung.KfW.U_Durchschnitt_Solltemp_1_Transparent_BEG_100_Bewertung_Text = MySprache(My.Settings.Beschriftung_Bewertung_U_Durchschnitt_Zonen_nicht_erfuellt_BEG_100)
                    VB_Allgemein.Bewertung.KfW.U_Durchschnitt_Solltemp_1_Transparent_BEG_100_Bewertung_Ergebnis = False
                Else
                    VB_Allgemein.Bewertung.KfW.U_Durchschnitt_Solltemp_1_Transparent_BEG_100_Bewertung_Text = MySprache(My.Settings.Beschriftung_Bewertung_U_Durchschnitt_Zonen_erfuellt_BEG_100)
                    VB_Allgemein.Bewertung.KfW.U_Durchschnitt_Solltemp_1_Transparent_BEG_100_Bewertung_Ergebnis = True
                End If

                ' The actual value is read afresh for each level, so each of the five tests uses
                ' the same value from VB_Allgemein.Bewertung.
                If VB_Allgemein.Bewertung.U_Durchschnitt_Solltemp_1_Transparent_vorh > VB_Allgemein.Bewertung.KfW.U_Durchschnitt_Solltemp_1_Transparent_BEG_85_zul Then
                    ' With the transparent limits used in the example below, an actual 1.25 lands
                    ' in this branch: it exceeds the level 85 limit of 1.20, but not the level 100
                    ' limit of 1.30.
                    VB_Allgemein.Bewertung.KfW.U_Durchschnitt_Solltemp_1_Transparent_BEG_85_Bewertung_Text = MySprache(My.Settings.Beschriftung_Bewertung_U_Durchschnitt_Zonen_nicht_erfuellt_BEG_85)
                    VB_Allgemein.Bewertung.KfW.U_Durchschnitt_Solltemp_1_Transparent_BEG_85_Bewertung_Ergebnis = False
                Else
                    VB_Allgemein.Bewertung.KfW.U_Durchschnitt_Solltemp_1_Transparent_BEG_85_Bewertung_Text = MySprache(My.Settings.Beschriftung_Bewertung_U_Durchschnitt_Zonen_erfuellt_BEG_85)
                    VB_Allgemein.Bewertung.KfW.U_Durchschnitt_Solltemp_1_Transparent_BEG_85_Bewertung_Ergebnis = True
                End If

                ' Take transparent limits of 1.30, 1.20, 1.10, 1.00 and 0.90 for levels 100 to 40
                ' and an actual value of 1.10. Levels 100 and 85 passed above. This level 70 test
                ' is false because the values are equal, and the level 55 and 40 tests below fail.
                If VB_Allgemein.Bewertung.U_Durchschnitt_Solltemp_1_Transparent_vorh > VB_Allgemein.Bewertung.KfW.U_Durchschnitt_Solltemp_1_Transparent_BEG_70_zul Then
                    VB_Allgemein.Bewertung.KfW.U_Durchschnitt_Solltemp_1_Transparent_BEG_70_Bewertung_Text = MySprache(My.Settings.Beschriftung_Bewertung_U_Durchschnitt_Zonen_nicht_erfuellt_BEG_70)
                    VB_Allgemein.Bewertung.KfW.U_Durchschnitt_Solltemp_1_Transparent_BEG_70_Bewertung_Ergebnis = False
                Else
                    VB_Allgemein.Bewertung.KfW.U_Durchschnitt_Solltemp_1_Transparent_BEG_70_Bewertung_Text = MySprache(My.Settings.Beschriftung_Bewertung_U_Durchschnitt_Zonen_erfuellt_BEG_70)
                    VB_Allgemein.Bewertung.KfW.U_Durchschnitt_Solltemp_1_Transparent_BEG_70_Bewertung_Ergebnis = True
                End If

                ' A negative actual value passes every level against non-negative limits, since it
                ' is never greater than them. No test here checks the sign of the actual value.
                If VB_Allgemein.Bewertung.U_Durchschnitt_Solltemp_1_Transparent_vorh > VB_Allgemein.Bewertung.KfW.U_Durchschnitt_Solltemp_1_Transparent_BEG_55_zul Then
                    VB_Allgemein.Bewertung.KfW.U_Durchschnitt_Solltemp_1_Transparent_BEG_55_Bewertung_Text = MySprache(My.Settings.Beschriftung_Bewertung_U_Durchschnitt_Zonen_nicht_erfuellt_BEG_55)
                    VB_Allgemein.Bewertung.KfW.U_Durchschnitt_Solltemp_1_Transparent_BEG_55_Bewertung_Ergebnis = False
                Else
                    VB_Allgemein.Bewertung.KfW.U_Durchschnitt_Solltemp_1_Transparent_BEG_55_Bewertung_Text = MySprache(My.Settings.Beschriftung_Bewertung_U_Durchschnitt_Zonen_erfuellt_BEG_55)
                    VB_Allgemein.Bewertung.KfW.U_Durchschnitt_Solltemp_1_Transparent_BEG_55_Bewertung_Ergebnis = True
                End If

                ' The level 40 test is the last write for zone 1 transparent parts. By this point
                ' five MySprache calls have been made for the group, one per level, whatever the
                ' verdicts were.
                If VB_Allgemein.Bewertung.U_Durchschnitt_Solltemp_1_Transparent_vorh > VB_Allgemein.Bewertung.KfW.U_Durchschnitt_Solltemp_1_Transparent_BEG_40_zul Then
                    VB_Allgemein.Bewertung.KfW.U_Durchschnitt_Solltemp_1_Transparent_BEG_40_Bewertung_Text = MySprache(My.Settings.Beschriftung_Bewertung_U_Durchschnitt_Zonen_nicht_erfuellt_BEG_40)
                    VB_Allgemein.Bewertung.KfW.U_Durchschnitt_Solltemp_1_Transparent_BEG_40_Bewertung_Ergebnis = False
                Else
                    VB_Allgemein.Bewertung.KfW.U_Durchschnitt_Solltemp_1_Transparent_BEG_40_Bewertung_Text = MySprache(My.Settings.Beschriftung_Bewertung_U_Durchschnitt_Zonen_erfuellt_BEG_40)
                    VB_Allgemein.Bewertung.KfW.U_Durchschnitt_Solltemp_1_Transparent_BEG_40_Bewertung_Ergebnis = True
                End If


            End If


            ' Skylight strips of zone 1 are assessed only when their own area is above zero.
            ' Otherwise their five limits stay 0 and their verdicts stay True from the reset.
            If VB_Allgemein.Bewertung.U_Durchschnitt_Solltemp_1_Bauteilflaeche_Lichtband > 0 Then

                ' These limits come from fields separate from the transparent ones, so skylight
                ' strips and windows in the same zone can face different limits at the same level.
                VB_Allgemein.Bewertung.KfW.U_Durchschnitt_Solltemp_1_Lichtband_BEG_100_zul = VB_Allgemein.Nichtwohnbau_U_Durchschnitt.U_Durchschnitt_Solltemp_1_Lichtband_BEG_100_zul
                VB_Allgemein.Bewertung.KfW.U_Durchschnitt_Solltemp_1_Lichtband_BEG_85_zul = VB_Allgemein.Nichtwohnbau_U_Durchschnitt.U_Durchschnitt_Solltemp_1_Lichtband_BEG_85_zul
                VB_Allgemein.Bewertung.KfW.U_Durchschnitt_Solltemp_1_Lichtband_BEG_70_zul = VB_Allgemein.Nichtwohnbau_U_Durchschnitt.U_Durchschnitt_Solltemp_1_Lichtband_BEG_70_zul
                VB_Allgemein.Bewertung.KfW.U_Durchschnitt_Solltemp_1_Lichtband_BEG_55_zul = VB_Allgemein.Nichtwohnbau_U_Durchschnitt.U_Durchschnitt_Solltemp_1_Lichtband_BEG_55_zul
                VB_Allgemein.Bewertung.KfW.U_Durchschnitt_Solltemp_1_Lichtband_BEG_40_zul = VB_Allgemein.Nichtwohnbau_U_Durchschnitt.U_Durchschnitt_Solltemp_1_Lichtband_BEG_40_zul

                ' Equal to the limit passes; only a value above it writes the fail text and sets
                ' the verdict to False.
                If VB_Allgemein.Bewertung.U_Durchschnitt_Solltemp_1_Lichtband_vorh > VB_Allgemein.Bewertung.KfW.U_Durchschnitt_Solltemp_1_Lichtband_BEG_100_zul Then
                    ' Worked case for skylight strips: a level 100 limit of 2.00 and an actual
                    ' value of 2.10 store the fail wording here. An actual value of 2.00 would
                    ' take the Else branch instead.
                    VB_Allgemein.Bewertung.KfW.U_Durchschnitt_Solltemp_1_Lichtband_BEG_100_Bewertung_Text = MySprache(My.Settings.Beschriftung_Bewertung_U_Durchschnitt_Zonen_nicht_erfuellt_BEG_100)
                    VB_Allgemein.Bewertung.KfW.U_Durchschnitt_Solltemp_1_Lichtband_BEG_100_Bewertung_Ergebnis = False
                Else
                    VB_Allgemein.Bewertung.KfW.U_Durchschnitt_Solltemp_1_Lichtband_BEG_100_Bewertung_Text = MySprache(My.Settings.Beschriftung_Bewertung_U_Durchschnitt_Zonen_erfuellt_BEG_100)
                    VB_Allgemein.Bewertung.KfW.U_Durchschnitt_Solltemp_1_Lichtband_BEG_100_Bewertung_Ergebnis = True
                End If

                If VB_Allgemein.Bewertung.U_Durchschnitt_Solltemp_1_Lichtband_vorh > VB_Allgemein.Bewertung.KfW.U_Durchschnitt_Solltemp_1_Lichtband_BEG_85_zul Then
                    VB_Allgemein.Bewertung.KfW.U_Durchschnitt_Solltemp_1_Lichtband_BEG_85_Bewertung_Text = MySprache(My.Settings.Beschriftung_Bewertung_U_Durchschnitt_Zonen_nicht_erfuellt_BEG_85)
                    VB_Allgemein.Bewertung.KfW.U_Durchschnitt_Solltemp_1_Lichtband_BEG_85_Bewertung_Ergebnis = False
                Else
                    VB_Allgemein.Bewertung.KfW.U_Durchschnitt_Solltemp_1_Lichtband_BEG_85_Bewertung_Text = MySprache(My.Settings.Beschriftung_Bewertung_U_Durchschnitt_Zonen_erfuellt_BEG_85)
                    VB_Allgemein.Bewertung.KfW.U_Durchschnitt_Solltemp_1_Lichtband_BEG_85_Bewertung_Ergebnis = True
                End If

                If VB_Allgemein.Bewertung.U_Durchschnitt_Solltemp_1_Lichtband_vorh > VB_Allgemein.Bewertung.KfW.U_Durchschnitt_Solltemp_1_Lichtband_BEG_70_zul Then
                    VB_Allgemein.Bewertung.KfW.U_Durchschnitt_Solltemp_1_Lichtband_BEG_70_Bewertung_Text = MySprache(My.Settings.Beschriftung_Bewertung_U_Durchschnitt_Zonen_nicht_erfuellt_BEG_70)
                    VB_Allgemein.Bewertung.KfW.U_Durchschnitt_Solltemp_1_Lichtband_BEG_70_Bewertung_Ergebnis = False
                Else
                    VB_Allgemein.Bewertung.KfW.U_Durchschnitt_Solltemp_1_Lichtband_BEG_70_Bewertung_Text = MySprache(My.Settings.Beschriftung_Bewertung_U_Durchschnitt_Zonen_erfuellt_BEG_70)
                    VB_Allgemein.Bewertung.KfW.U_Durchschnitt_Solltemp_1_Lichtband_BEG_70_Bewertung_Ergebnis = True
                End If

                ' The level 55 settings keys are the same ones the opaque and transparent blocks
                ' of every zone use. Changing the wording behind either key changes the stored
                ' text of every group at level 55 on the next call.
                If VB_Allgemein.Bewertung.U_Durchschnitt_Solltemp_1_Lichtband_vorh > VB_Allgemein.Bewertung.KfW.U_Durchschnitt_Solltemp_1_Lichtband_BEG_55_zul Then
                    VB_Allgemein.Bewertung.KfW.U_Durchschnitt_Solltemp_1_Lichtband_BEG_55_Bewertung_Text = MySprache(My.Settings.Beschriftung_Bewertung_U_Durchschnitt_Zonen_nicht_erfuellt_BEG_55)
                    VB_Allgemein.Bewertung.KfW.U_Durchschnitt_Solltemp_1_Lichtband_BEG_55_Bewertung_Ergebnis = False
                Else
                    VB_Allgemein.Bewertung.KfW.U_Durchschnitt_Solltemp_1_Lichtband_BEG_55_Bewertung_Text = MySprache(My.Settings.Beschriftung_Bewertung_U_Durchschnitt_Zonen_erfuellt_BEG_55)
                    VB_Allgemein.Bewertung.KfW.U_Durchschnitt_Solltemp_1_Lichtband_BEG_55_Bewertung_Ergebnis = True
                End If

                ' After this test the zone 1 skylight strip group is complete. Zone 1 has then
                ' made between zero and fifteen MySprache calls, depending on how many of its
                ' three areas are positive.
                If VB_Allgemein.Bewertung.U_Durchschnitt_Solltemp_1_Lichtband_vorh > VB_Allgemein.Bewertung.KfW.U_Durchschnitt_Solltemp_1_Lichtband_BEG_40_zul Then
                    VB_Allgemein.Bewertung.KfW.U_Durchschnitt_Solltemp_1_Lichtband_BEG_40_Bewertung_Text = MySprache(My.Settings.Beschriftung_Bewertung_U_Durchschnitt_Zonen_nicht_erfuellt_BEG_40)
                    VB_Allgemein.Bewertung.KfW.U_Durchschnitt_Solltemp_1_Lichtband_BEG_40_Bewertung_Ergebnis = False
                Else
                    VB_Allgemein.Bewertung.KfW.U_Durchschnitt_Solltemp_1_Lichtband_BEG_40_Bewertung_Text = MySprache(My.Settings.Beschriftung_Bewertung_U_Durchschnitt_Zonen_erfuellt_BEG_40)
                    VB_Allgemein.Bewertung.KfW.U_Durchschnitt_Solltemp_1_Lichtband_BEG_40_Bewertung_Ergebnis = True
                End If
            End If

            ' Zone 3 is handled before zone 2. The order has no effect on the results, because
            ' each block reads and writes only the fields of its own zone and part group.
            If VB_Allgemein.Bewertung.U_Durchschnitt_Solltemp_3_Bauteilflaeche_Opak > 0 Then

                ' Copied before the comparisons below, for the same reason as in zone 1: the tests
                ' read the KfW copy.
                VB_Allgemein.Bewertung.KfW.U_Durchschnitt_Solltemp_3_Opak_BEG_100_zul = VB_Allgemein.Nichtwohnbau_U_Durchschnitt.U_Durchschnitt_Solltemp_3_Opak_BEG_100_zul
                ' Zone 3 opaque parts are tested only against these five zone 3 source limits.
                ' Zone 1 and zone 2 opaque limits, even at the same level, play no part in these
                ' verdicts.
                VB_Allgemein.Bewertung.KfW.U_Durchschnitt_Solltemp_3_Opak_BEG_85_zul = VB_Allgemein.Nichtwohnbau_U_Durchschnitt.U_Durchschnitt_Solltemp_3_Opak_BEG_85_zul
                VB_Allgemein.Bewertung.KfW.U_Durchschnitt_Solltemp_3_Opak_BEG_70_zul = VB_Allgemein.Nichtwohnbau_U_Durchschnitt.U_Durchschnitt_Solltemp_3_Opak_BEG_70_zul
                VB_Allgemein.Bewertung.KfW.U_Durchschnitt_Solltemp_3_Opak_BEG_55_zul = VB_Allgemein.Nichtwohnbau_U_Durchschnitt.U_Durchschnitt_Solltemp_3_Opak_BEG_55_zul
                VB_Allgemein.Bewertung.KfW.U_Durchschnitt_Solltemp_3_Opak_BEG_40_zul = VB_Allgemein.Nichtwohnbau_U_Durchschnitt.U_Durchschnitt_Solltemp_3_Opak_BEG_40_zul

                ' The boundary rule matches all other groups: a zone 3 opaque value exactly at the
                ' limit passes.
                If VB_Allgemein.Bewertung.U_Durchschnitt_Solltemp_3_Opak_vorh > VB_Allgemein.Bewertung.KfW.U_Durchschnitt_Solltemp_3_Opak_BEG_100_zul Then
                    ' Worked case for zone 3 opaque parts: with a level 100 limit of 0.60 and an
                    ' actual value of 0.65, this branch runs and stores the level 100 fail
                    ' wording.
                    VB_Allgemein.Bewertung.KfW.U_Durchschnitt_Solltemp_3_Opak_BEG_100_Bewertung_Text = MySprache(My.Settings.Beschriftung_Bewertung_U_Durchschnitt_Zonen_nicht_erfuellt_BEG_100)
                    VB_Allgemein.Bewertung.KfW.U_Durchschnitt_Solltemp_3_Opak_BEG_100_Bewertung_Ergebnis = False
                Else
                    VB_Allgemein.Bewertung.KfW.U_Durchschnitt_Solltemp_3_Opak_BEG_100_Bewertung_Text = MySprache(My.Settings.Beschriftung_Bewertung_U_Durchschnitt_Zonen_erfuellt_BEG_100)
                    VB_Allgemein.Bewertung.KfW.U_Durchschnitt_Solltemp_3_Opak_BEG_100_Bewertung_Ergebnis = True
                End If

                ' Each level's verdict depends only on the actual value and that level's limit,
                ' never on the verdict of the level tested before it.
                If VB_Allgemein.Bewertung.U_Durchschnitt_Solltemp_3_Opak_vorh > VB_Allgemein.Bewertung.KfW.U_Durchschnitt_Solltemp_3_Opak_BEG_85_zul Then
                    VB_Allgemein.Bewertung.KfW.U_Durchschnitt_Solltemp_3_Opak_BEG_85_Bewertung_Text = MySprache(My.Settings.Beschriftung_Bewertung_U_Durchschnitt_Zonen_nicht_erfuellt_BEG_85)
                    VB_Allgemein.Bewertung.KfW.U_Durchschnitt_Solltemp_3_Opak_BEG_85_Bewertung_Ergebnis = False
                Else
                    VB_Allgemein.Bewertung.KfW.U_Durchschnitt_Solltemp_3_Opak_BEG_85_Bewertung_Text = MySprache(My.Settings.Beschriftung_Bewertung_U_Durchschnitt_Zonen_erfuellt_BEG_85)
                    VB_Allgemein.Bewertung.KfW.U_Durchschnitt_Solltemp_3_Opak_BEG_85_Bewertung_Ergebnis = True
                End If

                ' With zone 3 opaque limits of 0.60, 0.55, 0.50, 0.45 and 0.40 and an actual value
                ' of 0.48, levels 100 and 85 have passed. This level 70 test is false because 0.48
                ' does not exceed 0.50, so level 70 passes too.
                If VB_Allgemein.Bewertung.U_Durchschnitt_Solltemp_3_Opak_vorh > VB_Allgemein.Bewertung.KfW.U_Durchschnitt_Solltemp_3_Opak_BEG_70_zul Then
                    VB_Allgemein.Bewertung.KfW.U_Durchschnitt_Solltemp_3_Opak_BEG_70_Bewertung_Text = MySprache(My.Settings.Beschriftung_Bewertung_U_Durchschnitt_Zonen_nicht_erfuellt_BEG_70)
                    VB_Allgemein.Bewertung.KfW.U_Durchschnitt_Solltemp_3_Opak_BEG_70_Bewertung_Ergebnis = False
                Else
                    VB_Allgemein.Bewertung.KfW.U_Durchschnitt_Solltemp_3_Opak_BEG_70_Bewertung_Text = MySprache(My.Settings.Beschriftung_Bewertung_U_Durchschnitt_Zonen_erfuellt_BEG_70)
                    VB_Allgemein.Bewertung.KfW.U_Durchschnitt_Solltemp_3_Opak_BEG_70_Bewertung_Ergebnis = True
                End If

                ' Continuing that case, 0.48 > 0.45 is true, so level 55 stores its fail wording.
                ' With level 40 failing as well, the group's verdicts read True, True, True,
                ' False, False for levels 100 to 40.
                If VB_Allgemein.Bewertung.U_Durchschnitt_Solltemp_3_Opak_vorh > VB_Allgemein.Bewertung.KfW.U_Durchschnitt_Solltemp_3_Opak_BEG_55_zul Then
                    VB_Allgemein.Bewertung.KfW.U_Durchschnitt_Solltemp_3_Opak_BEG_55_Bewertung_Text = MySprache(My.Settings.Beschriftung_Bewertung_U_Durchschnitt_Zonen_nicht_erfuellt_BEG_55)
                    VB_Allgemein.Bewertung.KfW.U_Durchschnitt_Solltemp_3_Opak_BEG_55_Bewertung_Ergebnis = False
                Else
                    VB_Allgemein.Bewertung.KfW.U_Durchschnitt_Solltemp_3_Opak_BEG_55_Bewertung_Text = MySprache(My.Settings.Beschriftung_Bewertung_U_Durchschnitt_Zonen_erfuellt_BEG_55)
                    VB_Allgemein.Bewertung.KfW.U_Durchschnitt_Solltemp_3_Opak_BEG_55_Bewertung_Ergebnis = True
                End If

                ' No summary over the five levels is stored. A caller that wants the best level a
                ' group reaches has to scan the five verdicts itself.
                If VB_Allgemein.Bewertung.U_Durchschnitt_Solltemp_3_Opak_vorh > VB_Allgemein.Bewertung.KfW.U_Durchschnitt_Solltemp_3_Opak_BEG_40_zul Then
                    VB_Allgemein.Bewertung.KfW.U_Durchschnitt_Solltemp_3_Opak_BEG_40_Bewertung_Text = MySprache(My.Settings.Beschriftung_Bewertung_U_Durchschnitt_Zonen_nicht_erfuellt_BEG_40)
                    VB_Allgemein.Bewertung.KfW.U_Durchschnitt_Solltemp_3_Opak_BEG_40_Bewertung_Ergebnis = False
                Else
                    VB_Allgemein.Bewertung.KfW.U_Durchschnitt_Solltemp_3_Opak_BEG_40_Bewertung_Text = MySprache(My.Settings.Beschriftung_Bewertung_U_Durchschnitt_Zonen_erfuellt_BEG_40)
                    VB_Allgemein.Bewertung.KfW.U_Durchschnitt_Solltemp_3_Opak_BEG_40_Bewertung_Ergebnis = True
                End If

            End If

            ' Transparent parts of zone 3 need their own area above zero; opaque area in zone 3
            ' does not bring this group into the assessment.
            If VB_Allgemein.Bewertung.U_Durchschnitt_Solltemp_3_Bauteilflaeche_Transparent > 0 Then


                ' These limits must be in place before the comparisons that follow. Otherwise all
                ' five tests would run against the reset value 0.
                VB_Allgemein.Bewertung.KfW.U_Durchschnitt_Solltemp_3_Transparent_BEG_100_zul = VB_Allgemein.Nichtwohnbau_U_Durchschnitt.U_Durchschnitt_Solltemp_3_Transparent_BEG_100_zul
                ' Copying happens only inside the area test. The KfW limits of zone 3 transparent
                ' parts are therefore either all five source values or all five reset values,
                ' never a mix of the two.
                VB_Allgemein.Bewertung.KfW.U_Durchschnitt_Solltemp_3_Transparent_BEG_85_zul = VB_Allgemein.Nichtwohnbau_U_Durchschnitt.U_Durchschnitt_Solltemp_3_Transparent_BEG_85_zul
                VB_Allgemein.Bewertung.KfW.U_Durchschnitt_Solltemp_3_Transparent_BEG_70_zul = VB_Allgemein.Nichtwohnbau_U_Durchschnitt.U_Durchschnitt_Solltemp_3_Transparent_BEG_70_zul
                VB_Allgemein.Bewertung.KfW.U_Durchschnitt_Solltemp_3_Transparent_BEG_55_zul = VB_Allgemein.Nichtwohnbau_U_Durchschnitt.U_Durchschnitt_Solltemp_3_Transparent_BEG_55_zul
                VB_Allgemein.Bewertung.KfW.U_Durchschnitt_Solltemp_3_Transparent_BEG_40_zul = VB_Allgemein.Nichtwohnbau_U_Durchschnitt.U_Durchschnitt_Solltemp_3_Transparent_BEG_40_zul

                ' A value above the limit fails; a value equal to or below it passes.
                If VB_Allgemein.Bewertung.U_Durchschnitt_Solltemp_3_Transparent_vorh > VB_Allgemein.Bewertung.KfW.U_Durchschnitt_Solltemp_3_Transparent_BEG_100_zul Then
                    ' Worked case: a level 100 limit of 1.50 and an actual zone 3 transparent
                    ' value of 1.55 take this branch. The same value is then tested against the
                    ' four lower levels independently.
                    VB_Allgemein.Bewertung.KfW.U_Durchschnitt_Solltemp_3_Transparent_BEG_100_Bewertung_Text = MySprache(My.Settings.Beschriftung_Bewertung_U_Durchschnitt_Zonen_nicht_erfuellt_BEG_100)
                    VB_Allgemein.Bewertung.KfW.U_Durchschnitt_Solltemp_3_Transparent_BEG_100_Bewertung_Ergebnis = False
                Else
                    VB_Allgemein.Bewertung.KfW.U_Durchschnitt_Solltemp_3_Transparent_BEG_100_Bewertung_Text = MySprache(My.Settings.Beschriftung_Bewertung_U_Durchschnitt_Zonen_erfuellt_BEG_100)
                    VB_Allgemein.Bewertung.KfW.U_Durchschnitt_Solltemp_3_Transparent_BEG_100_Bewertung_Ergebnis = True
                End If

                If VB_Allgemein.Bewertung.U_Durchschnitt_Solltemp_3_Transparent_vorh > VB_Allgemein.Bewertung.KfW.U_Durchschnitt_Solltemp_3_Transparent_BEG_85_zul Then
                    VB_Allgemein.Bewertung.KfW.U_Durchschnitt_Solltemp_3_Transparent_BEG_85_Bewertung_Text = MySprache(My.Settings.Beschriftung_Bewertung_U_Durchschnitt_Zonen_nicht_erfuellt_BEG_85)
                    VB_Allgemein.Bewertung.KfW.U_Durchschnitt_Solltemp_3_Transparent_BEG_85_Bewertung_Ergebnis = False
                Else
                    VB_Allgemein.Bewertung.KfW.U_Durchschnitt_Solltemp_3_Transparent_BEG_85_Bewertung_Text = MySprache(My.Settings.Beschriftung_Bewertung_U_Durchschnitt_Zonen_erfuellt_BEG_85)
                    VB_Allgemein.Bewertung.KfW.U_Durchschnitt_Solltemp_3_Transparent_BEG_85_Bewertung_Ergebnis = True
                End If

                If VB_Allgemein.Bewertung.U_Durchschnitt_Solltemp_3_Transparent_vorh > VB_Allgemein.Bewertung.KfW.U_Durchschnitt_Solltemp_3_Transparent_BEG_70_zul Then
                    VB_Allgemein.Bewertung.KfW.U_Durchschnitt_Solltemp_3_Transparent_BEG_70_Bewertung_Text = MySprache(My.Settings.Beschriftung_Bewertung_U_Durchschnitt_Zonen_nicht_erfuellt_BEG_70)
                    VB_Allgemein.Bewertung.KfW.U_Durchschnitt_Solltemp_3_Transparent_BEG_70_Bewertung_Ergebnis = False
                Else
                    VB_Allgemein.Bewertung.KfW.U_Durchschnitt_Solltemp_3_Transparent_BEG_70_Bewertung_Text = MySprache(My.Settings.Beschriftung_Bewertung_U_Durchschnitt_Zonen_erfuellt_BEG_70)
                    VB_Allgemein.Bewertung.KfW.U_Durchschnitt_Solltemp_3_Transparent_BEG_70_Bewertung_Ergebnis = True
                End If

                ' With zone 3 transparent limits of 1.50, 1.40, 1.30, 1.20 and 1.10 and an actual
                ' value of 1.25, levels 100 to 70 pass. This level 55 test is true because 1.25
                ' exceeds 1.20, and level 40 fails as well.
                If VB_Allgemein.Bewertung.U_Durchschnitt_Solltemp_3_Transparent_vorh > VB_Allgemein.Bewertung.KfW.U_Durchschnitt_Solltemp_3_Transparent_BEG_55_zul Then
                    VB_Allgemein.Bewertung.KfW.U_Durchschnitt_Solltemp_3_Transparent_BEG_55_Bewertung_Text = MySprache(My.Settings.Beschriftung_Bewertung_U_Durchschnitt_Zonen_nicht_erfuellt_BEG_55)
                    VB_Allgemein.Bewertung.KfW.U_Durchschnitt_Solltemp_3_Transparent_BEG_55_Bewertung_Ergebnis = False
                Else
                    VB_Allgemein.Bewertung.KfW.U_Durchschnitt_Solltemp_3_Transparent_BEG_55_Bewertung_Text = MySprache(My.Settings.Beschriftung_Bewertung_U_Durchschnitt_Zonen_erfuellt_BEG_55)
                    VB_Allgemein.Bewertung.KfW.U_Durchschnitt_Solltemp_3_Transparent_BEG_55_Bewertung_Ergebnis = True
                End If

                If VB_Allgemein.Bewertung.U_Durchschnitt_Solltemp_3_Transparent_vorh > VB_Allgemein.Bewertung.KfW.U_Durchschnitt_Solltemp_3_Transparent_BEG_40_zul Then
                    VB_Allgemein.Bewertung.KfW.U_Durchschnitt_Solltemp_3_Transparent_BEG_40_Bewertung_Text = MySprache(My.Settings.Beschriftung_Bewertung_U_Durchschnitt_Zonen_nicht_erfuellt_BEG_40)
                    VB_Allgemein.Bewertung.KfW.U_Durchschnitt_Solltemp_3_Transparent_BEG_40_Bewertung_Ergebnis = False
                Else
                    VB_Allgemein.Bewertung.KfW.U_Durchschnitt_Solltemp_3_Transparent_BEG_40_Bewertung_Text = MySprache(My.Settings.Beschriftung_Bewertung_U_Durchschnitt_Zonen_erfuellt_BEG_40)
                    VB_Allgemein.Bewertung.KfW.U_Durchschnitt_Solltemp_3_Transparent_BEG_40_Bewertung_Ergebnis = True
                End If


            End If


            ' Skylight strips of zone 3 are skipped when they have no area of their own, and keep
            ' the reset state in that case.
            If VB_Allgemein.Bewertung.U_Durchschnitt_Solltemp_3_Bauteilflaeche_Lichtband > 0 Then

                ' Copy first, then compare; the five comparisons below read only these KfW fields.
                VB_Allgemein.Bewertung.KfW.U_Durchschnitt_Solltemp_3_Lichtband_BEG_100_zul = VB_Allgemein.Nichtwohnbau_U_Durchschnitt.U_Durchschnitt_Solltemp_3_Lichtband_BEG_100_zul
                ' If an area field is floating-point and holds NaN, its greater-than-zero test
                ' above is false, and the group is skipped just as for zero area. The same holds
                ' for Flaeche itself.
                VB_Allgemein.Bewertung.KfW.U_Durchschnitt_Solltemp_3_Lichtband_BEG_85_zul = VB_Allgemein.Nichtwohnbau_U_Durchschnitt.U_Durchschnitt_Solltemp_3_Lichtband_BEG_85_zul
                VB_Allgemein.Bewertung.KfW.U_Durchschnitt_Solltemp_3_Lichtband_BEG_70_zul = VB_Allgemein.Nichtwohnbau_U_Durchschnitt.U_Durchschnitt_Solltemp_3_Lichtband_BEG_70_zul
                VB_Allgemein.Bewertung.KfW.U_Durchschnitt_Solltemp_3_Lichtband_BEG_55_zul = VB_Allgemein.Nichtwohnbau_U_Durchschnitt.U_Durchschnitt_Solltemp_3_Lichtband_BEG_55_zul
                VB_Allgemein.Bewertung.KfW.U_Durchschnitt_Solltemp_3_Lichtband_BEG_40_zul = VB_Allgemein.Nichtwohnbau_U_Durchschnitt.U_Durchschnitt_Solltemp_3_Lichtband_BEG_40_zul

                ' Same strict test as every other group. For example, with a limit of 1.20, an
                ' actual 1.20 passes and 1.21 fails.
                If VB_Allgemein.Bewertung.U_Durchschnitt_Solltemp_3_Lichtband_vorh > VB_Allgemein.Bewertung.KfW.U_Durchschnitt_Solltemp_3_Lichtband_BEG_100_zul Then
                    ' Worked case for zone 3 skylight strips: with a level 100 limit of 1.80 and
                    ' an actual value of 1.95, this branch stores the level 100 fail wording. The
                    ' level 85 test below is still made against its own limit.
                    VB_Allgemein.Bewertung.KfW.U_Durchschnitt_Solltemp_3_Lichtband_BEG_100_Bewertung_Text = MySprache(My.Settings.Beschriftung_Bewertung_U_Durchschnitt_Zonen_nicht_erfuellt_BEG_100)
                    VB_Allgemein.Bewertung.KfW.U_Durchschnitt_Solltemp_3_Lichtband_BEG_100_Bewertung_Ergebnis = False
                Else
                    VB_Allgemein.Bewertung.KfW.U_Durchschnitt_Solltemp_3_Lichtband_BEG_100_Bewertung_Text = MySprache(My.Settings.Beschriftung_Bewertung_U_Durchschnitt_Zonen_erfuellt_BEG_100)
                    VB_Allgemein.Bewertung.KfW.U_Durchschnitt_Solltemp_3_Lichtband_BEG_100_Bewertung_Ergebnis = True
                End If

                If VB_Allgemein.Bewertung.U_Durchschnitt_Solltemp_3_Lichtband_vorh > VB_Allgemein.Bewertung.KfW.U_Durchschnitt_Solltemp_3_Lichtband_BEG_85_zul Then
                    VB_Allgemein.Bewertung.KfW.U_Durchschnitt_Solltemp_3_Lichtband_BEG_85_Bewertung_Text = MySprache(My.Settings.Beschriftung_Bewertung_U_Durchschnitt_Zonen_nicht_erfuellt_BEG_85)
                    VB_Allgemein.Bewertung.KfW.U_Durchschnitt_Solltemp_3_Lichtband_BEG_85_Bewertung_Ergebnis = False
                Else
                    VB_Allgemein.Bewertung.KfW.U_Durchschnitt_Solltemp_3_Lichtband_BEG_85_Bewertung_Text = MySprache(My.Settings.Beschriftung_Bewertung_U_Durchschnitt_Zonen_erfuellt_BEG_85)
                    VB_Allgemein.Bewertung.KfW.U_Durchschnitt_Solltemp_3_Lichtband_BEG_85_Bewertung_Ergebnis = True
                End If

                If VB_Allgemein.Bewertung.U_Durchschnitt_Solltemp_3_Lichtband_vorh > VB_Allgemein.Bewertung.KfW.U_Durchschnitt_Solltemp_3_Lichtband_BEG_70_zul Then
                    VB_Allgemein.Bewertung.KfW.U_Durchschnitt_Solltemp_3_Lichtband_BEG_70_Bewertung_Text = MySprache(My.Settings.Beschriftung_Bewertung_U_Durchschnitt_Zonen_nicht_erfuellt_BEG_70)
                    VB_Allgemein.Bewertung.KfW.U_Durchschnitt_Solltemp_3_Lichtband_BEG_70_Bewertung_Ergebnis = False
                Else
                    VB_Allgemein.Bewertung.KfW.U_Durchschnitt_Solltemp_3_Lichtband_BEG_70_Bewertung_Text = MySprache(My.Settings.Beschriftung_Bewertung_U_Durchschnitt_Zonen_erfuellt_BEG_70)
                    VB_Allgemein.Bewertung.KfW.U_Durchschnitt_Solltemp_3_Lichtband_BEG_70_Bewertung_Ergebnis = True
                End If

                If VB_Allgemein.Bewertung.U_Durchschnitt_Solltemp_3_Lichtband_vorh > VB_Allgemein.Bewertung.KfW.U_Durchschnitt_Solltemp_3_Lichtband_BEG_55_zul Then
                    VB_Allgemein.Bewertung.KfW.U_Durchschnitt_Solltemp_3_Lichtband_BEG_55_Bewertung_Text = MySprache(My.Settings.Beschriftung_Bewertung_U_Durchschnitt_Zonen_nicht_erfuellt_BEG_55)
                    VB_Allgemein.Bewertung.KfW.U_Durchschnitt_Solltemp_3_Lichtband_BEG_55_Bewertung_Ergebnis = False
                Else
                    VB_Allgemein.Bewertung.KfW.U_Durchschnitt_Solltemp_3_Lichtband_BEG_55_Bewertung_Text = MySprache(My.Settings.Beschriftung_Bewertung_U_Durchschnitt_Zonen_erfuellt_BEG_55)
                    VB_Allgemein.Bewertung.KfW.U_Durchschnitt_Solltemp_3_Lichtband_BEG_55_Bewertung_Ergebnis = True
                End If

                If VB_Allgemein.Bewertung.U_Durchschnitt_Solltemp_3_Lichtband_vorh > VB_Allgemein.Bewertung.KfW.U_Durchschnitt_Solltemp_3_Lichtband_BEG_40_zul Then
                    VB_Allgemein.Bewertung.KfW.U_Durchschnitt_Solltemp_3_Lichtband_BEG_40_Bewertung_Text = MySprache(My.Settings.Beschriftung_Bewertung_U_Durchschnitt_Zonen_nicht_erfuellt_BEG_40)
                    VB_Allgemein.Bewertung.KfW.U_Durchschnitt_Solltemp_3_Lichtband_BEG_40_Bewertung_Ergebnis = False
                Else
                    VB_Allgemein.Bewertung.KfW.U_Durchschnitt_Solltemp_3_Lichtband_BEG_40_Bewertung_Text = MySprache(My.Settings.Beschriftung_Bewertung_U_Durchschnitt_Zonen_erfuellt_BEG_40)
                    VB_Allgemein.Bewertung.KfW.U_Durchschnitt_Solltemp_3_Lichtband_BEG_40_Bewertung_Ergebnis = True
                End If

            End If


            ' Zone 2 comes last, but it depends on nothing computed for zones 1 and 3. Its blocks
            ' could move without changing any result.
            If VB_Allgemein.Bewertung.U_Durchschnitt_Solltemp_2_Bauteilflaeche_Opak > 0 Then

                ' The zone 2 opaque limits are copied into the KfW fields before comparing, so the
                ' stored limit and the tested limit are the same value.
                VB_Allgemein.Bewertung.KfW.U_Durchschnitt_Solltemp_2_Opak_BEG_100_zul = VB_Allgemein.Nichtwohnbau_U_Durchschnitt.U_Durchschnitt_Solltemp_2_Opak_BEG_100_zul
                ' The level 85 zone 2 opaque limit must come from the zone 2 source field. Copying
                ' a zone 1 or zone 3 field here would still run without error, and would only show
                ' as zone 2 verdicts judged against another zone's limit.
                VB_Allgemein.Bewertung.KfW.U_Durchschnitt_Solltemp_2_Opak_BEG_85_zul = VB_Allgemein.Nichtwohnbau_U_Durchschnitt.U_Durchschnitt_Solltemp_2_Opak_BEG_85_zul
                VB_Allgemein.Bewertung.KfW.U_Durchschnitt_Solltemp_2_Opak_BEG_70_zul = VB_Allgemein.Nichtwohnbau_U_Durchschnitt.U_Durchschnitt_Solltemp_2_Opak_BEG_70_zul
                VB_Allgemein.Bewertung.KfW.U_Durchschnitt_Solltemp_2_Opak_BEG_55_zul = VB_Allgemein.Nichtwohnbau_U_Durchschnitt.U_Durchschnitt_Solltemp_2_Opak_BEG_55_zul
                VB_Allgemein.Bewertung.KfW.U_Durchschnitt_Solltemp_2_Opak_BEG_40_zul = VB_Allgemein.Nichtwohnbau_U_Durchschnitt.U_Durchschnitt_Solltemp_2_Opak_BEG_40_zul

                ' Strict greater-than: an actual zone 2 opaque value equal to the limit passes.
                If VB_Allgemein.Bewertung.U_Durchschnitt_Solltemp_2_Opak_vorh > VB_Allgemein.Bewertung.KfW.U_Durchschnitt_Solltemp_2_Opak_BEG_100_zul Then
                    ' Worked case for zone 2 opaque parts: a level 100 limit of 0.45 and an actual
                    ' value of 0.46 store the fail wording here. The value 0.46 is then checked
                    ' against the other four limits independently.
                    VB_Allgemein.Bewertung.KfW.U_Durchschnitt_Solltemp_2_Opak_BEG_100_Bewertung_Text = MySprache(My.Settings.Beschriftung_Bewertung_U_Durchschnitt_Zonen_nicht_erfuellt_BEG_100)
                    VB_Allgemein.Bewertung.KfW.U_Durchschnitt_Solltemp_2_Opak_BEG_100_Bewertung_Ergebnis = False
                Else
                    VB_Allgemein.Bewertung.KfW.U_Durchschnitt_Solltemp_2_Opak_BEG_100_Bewertung_Text = MySprache(My.Settings.Beschriftung_Bewertung_U_Durchschnitt_Zonen_erfuellt_BEG_100)
                    VB_Allgemein.Bewertung.KfW.U_Durchschnitt_Solltemp_2_Opak_BEG_100_Bewertung_Ergebnis = True
                End If

                ' As in the other zones, no level's result is derived from another's. Each of the
                ' five verdicts reflects only its own comparison.
                If VB_Allgemein.Bewertung.U_Durchschnitt_Solltemp_2_Opak_vorh > VB_Allgemein.Bewertung.KfW.U_Durchschnitt_Solltemp_2_Opak_BEG_85_zul Then
                    VB_Allgemein.Bewertung.KfW.U_Durchschnitt_Solltemp_2_Opak_BEG_85_Bewertung_Text = MySprache(My.Settings.Beschriftung_Bewertung_U_Durchschnitt_Zonen_nicht_erfuellt_BEG_85)
                    VB_Allgemein.Bewertung.KfW.U_Durchschnitt_Solltemp_2_Opak_BEG_85_Bewertung_Ergebnis = False
                Else
                    VB_Allgemein.Bewertung.KfW.U_Durchschnitt_Solltemp_2_Opak_BEG_85_Bewertung_Text = MySprache(My.Settings.Beschriftung_Bewertung_U_Durchschnitt_Zonen_erfuellt_BEG_85)
                    VB_Allgemein.Bewertung.KfW.U_Durchschnitt_Solltemp_2_Opak_BEG_85_Bewertung_Ergebnis = True
                End If

                ' With zone 2 opaque limits of 0.45, 0.40, 0.35, 0.30 and 0.25 and an actual value
                ' of 0.33, this level 70 test is false, so levels 100, 85 and 70 all pass. Levels
                ' 55 and 40 fail below.
                If VB_Allgemein.Bewertung.U_Durchschnitt_Solltemp_2_Opak_vorh > VB_Allgemein.Bewertung.KfW.U_Durchschnitt_Solltemp_2_Opak_BEG_70_zul Then
                    VB_Allgemein.Bewertung.KfW.U_Durchschnitt_Solltemp_2_Opak_BEG_70_Bewertung_Text = MySprache(My.Settings.Beschriftung_Bewertung_U_Durchschnitt_Zonen_nicht_erfuellt_BEG_70)
                    VB_Allgemein.Bewertung.KfW.U_Durchschnitt_Solltemp_2_Opak_BEG_70_Bewertung_Ergebnis = False
                Else
                    VB_Allgemein.Bewertung.KfW.U_Durchschnitt_Solltemp_2_Opak_BEG_70_Bewertung_Text = MySprache(My.Settings.Beschriftung_Bewertung_U_Durchschnitt_Zonen_erfuellt_BEG_70)
                    VB_Allgemein.Bewertung.KfW.U_Durchschnitt_Solltemp_2_Opak_BEG_70_Bewertung_Ergebnis = True
                End If

                If VB_Allgemein.Bewertung.U_Durchschnitt_Solltemp_2_Opak_vorh > VB_Allgemein.Bewertung.KfW.U_Durchschnitt_Solltemp_2_Opak_BEG_55_zul Then
                    VB_Allgemein.Bewertung.KfW.U_Durchschnitt_Solltemp_2_Opak_BEG_55_Bewertung_Text = MySprache(My.Settings.Beschriftung_Bewertung_U_Durchschnitt_Zonen_nicht_erfuellt_BEG_55)
                    VB_Allgemein.Bewertung.KfW.U_Durchschnitt_Solltemp_2_Opak_BEG_55_Bewertung_Ergebnis = False
                Else
                    VB_Allgemein.Bewertung.KfW.U_Durchschnitt_Solltemp_2_Opak_BEG_55_Bewertung_Text = MySprache(My.Settings.Beschriftung_Bewertung_U_Durchschnitt_Zonen_erfuellt_BEG_55)
                    VB_Allgemein.Bewertung.KfW.U_Durchschnitt_Solltemp_2_Opak_BEG_55_Bewertung_Ergebnis = True
                End If

                ' The level 40 test completes the zone 2 opaque group. In the example above, 0.33
                ' exceeds 0.25, so the fail wording is stored for level 40.
                If VB_Allgemein.Bewertung.U_Durchschnitt_Solltemp_2_Opak_vorh > VB_Allgemein.Bewertung.KfW.U_Durchschnitt_Solltemp_2_Opak_BEG_40_zul Then
                    VB_Allgemein.Bewertung.KfW.U_Durchschnitt_Solltemp_2_Opak_BEG_40_Bewertung_Text = MySprache(My.Settings.Beschriftung_Bewertung_U_Durchschnitt_Zonen_nicht_erfuellt_BEG_40)
                    VB_Allgemein.Bewertung.KfW.U_Durchschnitt_Solltemp_2_Opak_BEG_40_Bewertung_Ergebnis = False
                Else
                    VB_Allgemein.Bewertung.KfW.U_Durchschnitt_Solltemp_2_Opak_BEG_40_Bewertung_Text = MySprache(My.Settings.Beschriftung_Bewertung_U_Durchschnitt_Zonen_erfuellt_BEG_40)
                    VB_Allgemein.Bewertung.KfW.U_Durchschnitt_Solltemp_2_Opak_BEG_40_Bewertung_Ergebnis = True
                End If

            End If

            ' Transparent parts of zone 2 need their own area above zero. With none, their fields
            ' stay in the reset state even when zone 2 has opaque or skylight strip area.
            If VB_Allgemein.Bewertung.U_Durchschnitt_Solltemp_2_Bauteilflaeche_Transparent > 0 Then


                ' Copy before compare; the tests below read these fields, not the source.
                VB_Allgemein.Bewertung.KfW.U_Durchschnitt_Solltemp_2_Transparent_BEG_100_zul = VB_Allgemein.Nichtwohnbau_U_Durchschnitt.U_Durchschnitt_Solltemp_2_Transparent_BEG_100_zul
                ' These copies read VB_Allgemein.Nichtwohnbau_U_Durchschnitt at this point in the
                ' run. Nothing in the method writes that source, so the order of the nine blocks
                ' cannot change which limit values are copied.
                VB_Allgemein.Bewertung.KfW.U_Durchschnitt_Solltemp_2_Transparent_BEG_85_zul = VB_Allgemein.Nichtwohnbau_U_Durchschnitt.U_Durchschnitt_Solltemp_2_Transparent_BEG_85_zul
                VB_Allgemein.Bewertung.KfW.U_Durchschnitt_Solltemp_2_Transparent_BEG_70_zul = VB_Allgemein.Nichtwohnbau_U_Durchschnitt.U_Durchschnitt_Solltemp_2_Transparent_BEG_70_zul
                VB_Allgemein.Bewertung.KfW.U_Durchschnitt_Solltemp_2_Transparent_BEG_55_zul = VB_Allgemein.Nichtwohnbau_U_Durchschnitt.U_Durchschnitt_Solltemp_2_Transparent_BEG_55_zul
                VB_Allgemein.Bewertung.KfW.U_Durchschnitt_Solltemp_2_Transparent_BEG_40_zul = VB_Allgemein.Nichtwohnbau_U_Durchschnitt.U_Durchschnitt_Solltemp_2_Transparent_BEG_40_zul

                ' Equal to the limit passes; only a value above it fails.
                If VB_Allgemein.Bewertung.U_Durchschnitt_Solltemp_2_Transparent_vorh > VB_Allgemein.Bewertung.KfW.U_Durchschnitt_Solltemp_2_Transparent_BEG_100_zul Then
                    ' The stored text is the string MySprache returns for the settings value at
                    ' this moment. If the language or the setting changes after the call, the
                    ' stored wording stays as it is until the method runs again.
                    VB_Allgemein.Bewertung.KfW.U_Durchschnitt_Solltemp_2_Transparent_BEG_100_Bewertung_Text = MySprache(My.Settings.Beschriftung_Bewertung_U_Durchschnitt_Zonen_nicht_erfuellt_BEG_100)
                    VB_Allgemein.Bewertung.KfW.U_Durchschnitt_Solltemp_2_Transparent_BEG_100_Bewertung_Ergebnis = False
                Else
                    VB_Allgemein.Bewertung.KfW.U_Durchschnitt_Solltemp_2_Transparent_BEG_100_Bewertung_Text = MySprache(My.Settings.Beschriftung_Bewertung_U_Durchschnitt_Zonen_erfuellt_BEG_100)
                    VB_Allgemein.Bewertung.KfW.U_Durchschnitt_Solltemp_2_Transparent_BEG_100_Bewertung_Ergebnis = True
                End If

                If VB_Allgemein.Bewertung.U_Durchschnitt_Solltemp_2_Transparent_vorh > VB_Allgemein.Bewertung.KfW.U_Durchschnitt_Solltemp_2_Transparent_BEG_85_zul Then
                    VB_Allgemein.Bewertung.KfW.U_Durchschnitt_Solltemp_2_Transparent_BEG_85_Bewertung_Text = MySprache(My.Settings.Beschriftung_Bewertung_U_Durchschnitt_Zonen_nicht_erfuellt_BEG_85)
                    VB_Allgemein.Bewertung.KfW.U_Durchschnitt_Solltemp_2_Transparent_BEG_85_Bewertung_Ergebnis = False
                Else
                    VB_Allgemein.Bewertung.KfW.U_Durchschnitt_Solltemp_2_Transparent_BEG_85_Bewertung_Text = MySprache(My.Settings.Beschriftung_Bewertung_U_Durchschnitt_Zonen_erfuellt_BEG_85)
                    VB_Allgemein.Bewertung.KfW.U_Durchschnitt_Solltemp_2_Transparent_BEG_85_Bewertung_Ergebnis = True
                End If

                ' With zone 2 transparent limits of 1.40, 1.30, 1.20, 1.10 and 1.00 and an actual
                ' value of 1.20, levels 100 and 85 pass. This level 70 test is false because the
                ' values are equal, and levels 55 and 40 fail.
                If VB_Allgemein.Bewertung.U_Durchschnitt_Solltemp_2_Transparent_vorh > VB_Allgemein.Bewertung.KfW.U_Durchschnitt_Solltemp_2_Transparent_BEG_70_zul Then
                    VB_Allgemein.Bewertung.KfW.U_Durchschnitt_Solltemp_2_Transparent_BEG_70_Bewertung_Text = MySprache(My.Settings.Beschriftung_Bewertung_U_Durchschnitt_Zonen_nicht_erfuellt_BEG_70)
                    VB_Allgemein.Bewertung.KfW.U_Durchschnitt_Solltemp_2_Transparent_BEG_70_Bewertung_Ergebnis = False
                Else
                    VB_Allgemein.Bewertung.KfW.U_Durchschnitt_Solltemp_2_Transparent_BEG_70_Bewertung_Text = MySprache(My.Settings.Beschriftung_Bewertung_U_Durchschnitt_Zonen_erfuellt_BEG_70)
                    VB_Allgemein.Bewertung.KfW.U_Durchschnitt_Solltemp_2_Transparent_BEG_70_Bewertung_Ergebnis = True
                End If

                ' In that example 1.20 > 1.10, so this branch stores the level 55 fail wording and
                ' sets the verdict to False.
                If VB_Allgemein.Bewertung.U_Durchschnitt_Solltemp_2_Transparent_vorh > VB_Allgemein.Bewertung.KfW.U_Durchschnitt_Solltemp_2_Transparent_BEG_55_zul Then
                    VB_Allgemein.Bewertung.KfW.U_Durchschnitt_Solltemp_2_Transparent_BEG_55_Bewertung_Text = MySprache(My.Settings.Beschriftung_Bewertung_U_Durchschnitt_Zonen_nicht_erfuellt_BEG_55)
                    VB_Allgemein.Bewertung.KfW.U_Durchschnitt_Solltemp_2_Transparent_BEG_55_Bewertung_Ergebnis = False
                Else
                    VB_Allgemein.Bewertung.KfW.U_Durchschnitt_Solltemp_2_Transparent_BEG_55_Bewertung_Text = MySprache(My.Settings.Beschriftung_Bewertung_U_Durchschnitt_Zonen_erfuellt_BEG_55)
                    VB_Allgemein.Bewertung.KfW.U_Durchschnitt_Solltemp_2_Transparent_BEG_55_Bewertung_Ergebnis = True
                End If

                ' No combined result per zone is formed. A zone-wide verdict for level 40 has to
                ' be built by the caller from the per-group flags, together with the areas that
                ' show which groups were assessed.
                If VB_Allgemein.Bewertung.U_Durchschnitt_Solltemp_2_Transparent_vorh > VB_Allgemein.Bewertung.KfW.U_Durchschnitt_Solltemp_2_Transparent_BEG_40_zul Then
                    VB_Allgemein.Bewertung.KfW.U_Durchschnitt_Solltemp_2_Transparent_BEG_40_Bewertung_Text = MySprache(My.Settings.Beschriftung_Bewertung_U_Durchschnitt_Zonen_nicht_erfuellt_BEG_40)
                    VB_Allgemein.Bewertung.KfW.U_Durchschnitt_Solltemp_2_Transparent_BEG_40_Bewertung_Ergebnis = False
                Else
                    VB_Allgemein.Bewertung.KfW.U_Durchschnitt_Solltemp_2_Transparent_BEG_40_Bewertung_Text = MySprache(My.Settings.Beschriftung_Bewertung_U_Durchschnitt_Zonen_erfuellt_BEG_40)
                    VB_Allgemein.Bewertung.KfW.U_Durchschnitt_Solltemp_2_Transparent_BEG_40_Bewertung_Ergebnis = True
                End If


            End If

            ' Skylight strips of zone 2 are the last group. Like every other group, they are gated
            ' only on their own area and on Flaeche above zero.
            If VB_Allgemein.Bewertung.U_Durchschnitt_Solltemp_2_Bauteilflaeche_Lichtband > 0 Then

                ' The limits are copied before the comparisons for the same reason as in every
                ' other group: the tests read the KfW copy.
                VB_Allgemein.Bewertung.KfW.U_Durchschnitt_Solltemp_2_Lichtband_BEG_100_zul = VB_Allgemein.Nichtwohnbau_U_Durchschnitt.U_Durchschnitt_Solltemp_2_Lichtband_BEG_100_zul
                ' The zone 2 skylight strip copies are the last reads of the source limits in the
                ' method. After them, only actual values from VB_Allgemein.Bewertung and the
                ' settings keys are read.
                VB_Allgemein.Bewertung.KfW.U_Durchschnitt_Solltemp_2_Lichtband_BEG_85_zul = VB_Allgemein.Nichtwohnbau_U_Durchschnitt.U_Durchschnitt_Solltemp_2_Lichtband_BEG_85_zul
                VB_Allgemein.Bewertung.KfW.U_Durchschnitt_Solltemp_2_Lichtband_BEG_70_zul = VB_Allgemein.Nichtwohnbau_U_Durchschnitt.U_Durchschnitt_Solltemp_2_Lichtband_BEG_70_zul
                VB_Allgemein.Bewertung.KfW.U_Durchschnitt_Solltemp_2_Lichtband_BEG_55_zul = VB_Allgemein.Nichtwohnbau_U_Durchschnitt.U_Durchschnitt_Solltemp_2_Lichtband_BEG_55_zul
                VB_Allgemein.Bewertung.KfW.U_Durchschnitt_Solltemp_2_Lichtband_BEG_40_zul = VB_Allgemein.Nichtwohnbau_U_Durchschnitt.U_Durchschnitt_Solltemp_2_Lichtband_BEG_40_zul

                ' Strict test as elsewhere: an actual value exactly at the limit passes this
                ' level.
                If VB_Allgemein.Bewertung.U_Durchschnitt_Solltemp_2_Lichtband_vorh > VB_Allgemein.Bewertung.KfW.U_Durchschnitt_Solltemp_2_Lichtband_BEG_100_zul Then
                    ' Worked case: a level 100 limit of 2.20 and an actual value of 2.30 take this
                    ' branch and store the level 100 fail wording for zone 2 skylight strips.
                    VB_Allgemein.Bewertung.KfW.U_Durchschnitt_Solltemp_2_Lichtband_BEG_100_Bewertung_Text = MySprache(My.Settings.Beschriftung_Bewertung_U_Durchschnitt_Zonen_nicht_erfuellt_BEG_100)
                    VB_Allgemein.Bewertung.KfW.U_Durchschnitt_Solltemp_2_Lichtband_BEG_100_Bewertung_Ergebnis = False
                Else
                    VB_Allgemein.Bewertung.KfW.U_Durchschnitt_Solltemp_2_Lichtband_BEG_100_Bewertung_Text = MySprache(My.Settings.Beschriftung_Bewertung_U_Durchschnitt_Zonen_erfuellt_BEG_100)
                    VB_Allgemein.Bewertung.KfW.U_Durchschnitt_Solltemp_2_Lichtband_BEG_100_Bewertung_Ergebnis = True
                End If

                If VB_Allgemein.Bewertung.U_Durchschnitt_Solltemp_2_Lichtband_vorh > VB_Allgemein.Bewertung.KfW.U_Durchschnitt_Solltemp_2_Lichtband_BEG_85_zul Then
                    VB_Allgemein.Bewertung.KfW.U_Durchschnitt_Solltemp_2_Lichtband_BEG_85_Bewertung_Text = MySprache(My.Settings.Beschriftung_Bewertung_U_Durchschnitt_Zonen_nicht_erfuellt_BEG_85)
                    VB_Allgemein.Bewertung.KfW.U_Durchschnitt_Solltemp_2_Lichtband_BEG_85_Bewertung_Ergebnis = False
                Else
                    VB_Allgemein.Bewertung.KfW.U_Durchschnitt_Solltemp_2_Lichtband_BEG_85_Bewertung_Text = MySprache(My.Settings.Beschriftung_Bewertung_U_Durchschnitt_Zonen_erfuellt_BEG_85)
                    VB_Allgemein.Bewertung.KfW.U_Durchschnitt_Solltemp_2_Lichtband_BEG_85_Bewertung_Ergebnis = True
                End If

                ' With zone 2 skylight strip limits of 2.20, 2.00, 1.80, 1.60 and 1.40 and an
                ' actual value of 1.90, levels 100 and 85 pass. This level 70 test is true because
                ' 1.90 exceeds 1.80, and levels 55 and 40 fail as well.
                If VB_Allgemein.Bewertung.U_Durchschnitt_Solltemp_2_Lichtband_vorh > VB_Allgemein.Bewertung.KfW.U_Durchschnitt_Solltemp_2_Lichtband_BEG_70_zul Then
                    VB_Allgemein.Bewertung.KfW.U_Durchschnitt_Solltemp_2_Lichtband_BEG_70_Bewertung_Text = MySprache(My.Settings.Beschriftung_Bewertung_U_Durchschnitt_Zonen_nicht_erfuellt_BEG_70)
                    VB_Allgemein.Bewertung.KfW.U_Durchschnitt_Solltemp_2_Lichtband_BEG_70_Bewertung_Ergebnis = False
                Else
                    VB_Allgemein.Bewertung.KfW.U_Durchschnitt_Solltemp_2_Lichtband_BEG_70_Bewertung_Text = MySprache(My.Settings.Beschriftung_Bewertung_U_Durchschnitt_Zonen_erfuellt_BEG_70)
                    VB_Allgemein.Bewertung.KfW.U_Durchschnitt_Solltemp_2_Lichtband_BEG_70_Bewertung_Ergebnis = True
                End If

                If VB_Allgemein.Bewertung.U_Durchschnitt_Solltemp_2_Lichtband_vorh > VB_Allgemein.Bewertung.KfW.U_Durchschnitt_Solltemp_2_Lichtband_BEG_55_zul Then
                    VB_Allgemein.Bewertung.KfW.U_Durchschnitt_Solltemp_2_Lichtband_BEG_55_Bewertung_Text = MySprache(My.Settings.Beschriftung_Bewertung_U_Durchschnitt_Zonen_nicht_erfuellt_BEG_55)
                    VB_Allgemein.Bewertung.KfW.U_Durchschnitt_Solltemp_2_Lichtband_BEG_55_Bewertung_Ergebnis = False
                Else
                    VB_Allgemein.Bewertung.KfW.U_Durchschnitt_Solltemp_2_Lichtband_BEG_55_Bewertung_Text = MySprache(My.Settings.Beschriftung_Bewertung_U_Durchschnitt_Zonen_erfuellt_BEG_55)
                    VB_Allgemein.Bewertung.KfW.U_Durchschnitt_Solltemp_2_Lichtband_BEG_55_Bewertung_Ergebnis = True
                End If

                ' The last test of the method. After it, each of the nine groups either holds a
                ' full set of five limits, texts and verdicts, or is still in its reset state.
                If VB_Allgemein.Bewertung.U_Durchschnitt_Solltemp_2_Lichtband_vorh > VB_Allgemein.Bewertung.KfW.U_Durchschnitt_Solltemp_2_Lichtband_BEG_40_zul Then
                    ' When Flaeche and all nine areas are positive, the method has written 45
                    ' limits, 45 texts and 45 verdicts by the end of this block. With Flaeche of
                    ' zero or less, it has written only the 135 reset values.
                    VB_Allgemein.Bewertung.KfW.U_Durchschnitt_Solltemp_2_Lichtband_BEG_40_Bewertung_Text = MySprache(My.Settings.Beschriftung_Bewertung_U_Durchschnitt_Zonen_nicht_erfuellt_BEG_40)
                    VB_Allgemein.Bewertung.KfW.U_Durchschnitt_Solltemp_2_Lichtband_BEG_40_Bewertung_Ergebnis = False
                Else
                    VB_Allgemein.Bewertung.KfW.U_Durchschnitt_Solltemp_2_Lichtband_BEG_40_Bewertung_Text = MySprache(My.Settings.Beschriftung_Bewertung_U_Durchschnitt_Zonen_erfuellt_BEG_40)
                    VB_Allgemein.Bewertung.KfW.U_Durchschnitt_Solltemp_2_Lichtband_BEG_40_Bewertung_Ergebnis = True
                End If
            End If

        End If

    End Sub
End Module
