' Fills and drives a three-level manufacturer data tree for heat generators on the hot-water
' detail form. A click in the manufacturer tree passes that node's Name, as a number, to the
' filler, which rebuilds the detail tree as category, product group and model nodes, each carrying
' a numeric code in its Tag. Clicking or keying through the detail tree hands the selected Tag to
' the selection routine. That routine enables or disables the take-over and web buttons, resizes
' the tree, shows the collector-count controls for solar collectors, and stores a web address in
' the shared Internetseite field, which the web button opens later. Category and group nodes carry
' Tag "0", so in the shown catalogues only model nodes enable the buttons.
Partial Public Class Form_Anlage_4701_10_Warmwasser_Detail
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Rebuilds the detail tree for the manufacturer code Hersteller. Code 0 shows one placeholder
    ''' node, while 10 and 1 build full catalogues. Any other value matches no Case and leaves both
    ''' the tree and the buttons as they were. Each branch clears the tree first and ends by calling
    ''' the selection routine with 0, so both buttons start disabled until a model is picked.
    ''' </summary>
    Private Sub Auswahl_Herstellerwerte_Erzeuger_fuellen(ByVal Hersteller As Integer)

        Select Case Hersteller

            ' Placeholder for a manufacturer without released data: a single node tagged "0",
            ' which the selection routine treats as a heading, so both buttons stay off.
            Case 0
                With TreeView_Erzeuger_Herstellerdatenbank_Detail
                    .Nodes.Clear()

                    Dim HK1 = .Nodes.Add("Daten wurden noch nicht freigegeben!")
                    HK1.Tag = "0"
                    HK1.Collapse()

                    ' Called with 0, so both buttons are disabled, the tree returns to its full
                    ' height of 350 and the collector controls are hidden.
                    Herstellerdatenbank_Erzeuger_Selektieren(0)
                End With

            ' Largest catalogue, with categories for low-temperature boilers, condensing boilers,
            ' three kinds of heat pump and solar collectors. Model tags run in blocks per group,
            ' e.g. 150–155 and 160–177. All boiler and heat pump tags here, 101 to 582, fall in
            ' the 100 To 1999 range that the selection routine maps to one web address.
            Case 10

                With TreeView_Erzeuger_Herstellerdatenbank_Detail
                    ' Clearing first keeps repeated clicks on the manufacturer tree from appending
                    ' a second full copy of the catalogue.
                    .Nodes.Clear()

                    'Niedertemperaturkessel
                    Dim HK1 = .Nodes.Add("Niedertemperaturkessel")
                    ' Tag "0" marks a heading node; the selection routine disables both buttons
                    ' for it, so a heading can never be taken over as a device.
                    HK1.Tag = "0"

                    ' HK1, HK2 and HK3 are reused cursors for category, group and model. Each
                    ' later Add on HK1.Nodes or HK2.Nodes attaches to whichever node was last
                    ' assigned, so the order of these statements defines the shape of the tree.
                    Dim HK2 = HK1.Nodes.Add("iroVIT")
                    HK2.Tag = "0"

                    Dim HK3 = HK2.Nodes.Add("VKO UNIT 179/5")
                    ' Tags are stored as strings. The handlers read them into a Single and pass
                    ' that to the Integer parameter of the selection routine, so "150" becomes
                    ' 150. A model tag that is not numeric text makes that conversion throw, and
                    ' the handler's empty catch then drops the selection.
                    HK3.Tag = "150"
                    HK3 = HK2.Nodes.Add("VKO UNIT 249/5")
                    HK3.Tag = "151"
                    HK3 = HK2.Nodes.Add("VKO UNIT 309/5")
                    HK3.Tag = "152"
                    HK3 = HK2.Nodes.Add("VKO UNIT 379/5")
                    HK3.Tag = "153"
                    HK3 = HK2.Nodes.Add("VKO UNIT 439/5")
                    HK3.Tag = "154"
                    HK3 = HK2.Nodes.Add("VKO UNIT 509/5")
                    HK3.Tag = "155"


                    HK2 = HK1.Nodes.Add("atmoCRAFT")
                    HK2.Tag = "0"

                    HK3 = HK2.Nodes.Add("VK 654")
                    HK3.Tag = "160"
                    HK3 = HK2.Nodes.Add("VK 754")
                    HK3.Tag = "161"
                    HK3 = HK2.Nodes.Add("VK 854")
                    HK3.Tag = "162"
                    HK3 = HK2.Nodes.Add("VK 1054")
                    HK3.Tag = "163"
                    HK3 = HK2.Nodes.Add("VK 1154")
                    HK3.Tag = "164"
                    HK3 = HK2.Nodes.Add("VK 1304")
                    HK3.Tag = "165"
                    HK3 = HK2.Nodes.Add("VK 1504")
                    HK3.Tag = "166"
                    HK3 = HK2.Nodes.Add("VK 1854")
                    HK3.Tag = "167"

                    ' The tag block jumps from 167 to 170 for the second model series of this
                    ' group. Gaps are harmless because the selection routine checks only ranges,
                    ' never a contiguous list.
                    HK3 = HK2.Nodes.Add("VKM 1304")
                    HK3.Tag = "170"
                    HK3 = HK2.Nodes.Add("VKM 1504")
                    HK3.Tag = "171"
                    HK3 = HK2.Nodes.Add("VKM 1704")
                    HK3.Tag = "172"
                    HK3 = HK2.Nodes.Add("VKM 2104")
                    HK3.Tag = "173"
                    HK3 = HK2.Nodes.Add("VKM 2304")
                    HK3.Tag = "174"
                    HK3 = HK2.Nodes.Add("VKM 2604")
                    HK3.Tag = "175"
                    HK3 = HK2.Nodes.Add("VKM 3004")
                    HK3.Tag = "176"
                    HK3 = HK2.Nodes.Add("VKM 3304")
                    HK3.Tag = "177"

                    HK2 = HK1.Nodes.Add("atmoVIT")
                    HK2.Tag = "0"

                    HK3 = HK2.Nodes.Add("VK 84-C")
                    HK3.Tag = "180"
                    HK3 = HK2.Nodes.Add("VK 164-C")
                    HK3.Tag = "181"
                    HK3 = HK2.Nodes.Add("VK 224-C")
                    HK3.Tag = "182"
                    HK3 = HK2.Nodes.Add("VK 324-C")
                    HK3.Tag = "183"
                    HK3 = HK2.Nodes.Add("VK 404-C")
                    HK3.Tag = "184"
                    HK3 = HK2.Nodes.Add("VK 464-C")
                    HK3.Tag = "185"
                    HK3 = HK2.Nodes.Add("VK 564-C")
                    HK3.Tag = "186"

                    HK3 = HK2.Nodes.Add("VK 314-E")
                    HK3.Tag = "190"
                    HK3 = HK2.Nodes.Add("VK 364-E")
                    HK3.Tag = "191"
                    HK3 = HK2.Nodes.Add("VK 424-E")
                    HK3.Tag = "192"
                    HK3 = HK2.Nodes.Add("VK 474-E")
                    HK3.Tag = "193"
                    HK3 = HK2.Nodes.Add("VKS 114-E")
                    HK3.Tag = "194"
                    HK3 = HK2.Nodes.Add("VKS 164-E")
                    HK3.Tag = "195"
                    HK3 = HK2.Nodes.Add("VKS 214-E")
                    HK3.Tag = "196"
                    HK3 = HK2.Nodes.Add("VKS 264-E")
                    HK3.Tag = "197"


                    HK2 = HK1.Nodes.Add("VKU")
                    HK2.Tag = "0"

                    HK3 = HK2.Nodes.Add("VKU 11-1XE")
                    HK3.Tag = "200"
                    HK3 = HK2.Nodes.Add("VKU 16-1XE")
                    HK3.Tag = "201"
                    HK3 = HK2.Nodes.Add("VKU 21-1XE")
                    HK3.Tag = "202"


                    HK2 = HK1.Nodes.Add("turboTEC plus")
                    HK2.Tag = "0"

                    HK3 = HK2.Nodes.Add("VC 95/4-5 E")
                    HK3.Tag = "210"
                    HK3 = HK2.Nodes.Add("VC 195/4-5 E")
                    HK3.Tag = "211"
                    HK3 = HK2.Nodes.Add("VC 245/4-5 E")
                    HK3.Tag = "212"

                    HK3 = HK2.Nodes.Add("VC 105/3-E E")
                    HK3.Tag = "213"
                    HK3 = HK2.Nodes.Add("VC 205/3-E E")
                    HK3.Tag = "214"
                    HK3 = HK2.Nodes.Add("VC 255/3-E E")
                    HK3.Tag = "215"

                    HK3 = HK2.Nodes.Add("VC 195/3-C E")
                    HK3.Tag = "216"

                    HK2 = HK1.Nodes.Add("atmoTEC exclusiv")
                    HK2.Tag = "0"

                    HK3 = HK2.Nodes.Add("VC 104/4-7 E")
                    HK3.Tag = "220"
                    HK3 = HK2.Nodes.Add("VC 204/4-7 E")
                    HK3.Tag = "221"
                    HK3 = HK2.Nodes.Add("VC 254/4-7 E")
                    HK3.Tag = "222"

                    ' This label repeats a model text already added in another group with tag 211.
                    ' The two stay distinct because selection goes by the Tag, here 223, not by
                    ' the displayed text.
                    HK3 = HK2.Nodes.Add("VC 195/4-5 E")
                    HK3.Tag = "223"

                    HK3 = HK2.Nodes.Add("VC 104/3-E E")
                    HK3.Tag = "224"
                    HK3 = HK2.Nodes.Add("VC 204/3-E E")
                    HK3.Tag = "225"
                    HK3 = HK2.Nodes.Add("VC 254/3-E E")
                    HK3.Tag = "226"

                    HK3 = HK2.Nodes.Add("VC 194/3-C E")
                    HK3.Tag = "227"

                    HK2 = HK1.Nodes.Add("atmoCOMPACT")
                    HK2.Tag = "0"

                    HK3 = HK2.Nodes.Add("VSC 194-C 150 E")
                    HK3.Tag = "270"

                    ' A group label already used earlier in this category is added again as a
                    ' separate sibling. The tree does not merge nodes with equal text, so each
                    ' copy keeps its own models and tags.
                    HK2 = HK1.Nodes.Add("turboTEC plus")
                    HK2.Tag = "0"

                    HK3 = HK2.Nodes.Add("VCW 195/4-5 E")
                    HK3.Tag = "300"
                    HK3 = HK2.Nodes.Add("VCW 245/4-5 E")
                    HK3.Tag = "301"
                    HK3 = HK2.Nodes.Add("VCW 245/4-5 P")
                    HK3.Tag = "302"


                    HK2 = HK1.Nodes.Add("turboTEC")
                    HK2.Tag = "0"

                    HK3 = HK2.Nodes.Add("VCW 205/3-E E")
                    HK3.Tag = "310"
                    HK3 = HK2.Nodes.Add("VCW 255/3-E E")
                    HK3.Tag = "311"
                    HK3 = HK2.Nodes.Add("VCW 255/3-E P")
                    HK3.Tag = "312"
                    HK3 = HK2.Nodes.Add("VCW 195/3-C E")
                    HK3.Tag = "313"

                    HK2 = HK1.Nodes.Add("atmoTEC exclusiv")
                    HK2.Tag = "0"

                    HK3 = HK2.Nodes.Add("VCW 204/4-7 E")
                    HK3.Tag = "320"
                    HK3 = HK2.Nodes.Add("VCW 254/4-7 E")
                    HK3.Tag = "321"

                    HK2 = HK1.Nodes.Add("atmoTEC plus")
                    HK2.Tag = "0"

                    HK3 = HK2.Nodes.Add("VCW 194/4-5")
                    HK3.Tag = "330"
                    HK3 = HK2.Nodes.Add("VCW 244/4-5")
                    HK3.Tag = "331"

                    HK2 = HK1.Nodes.Add("atmoTEC")
                    HK2.Tag = "0"

                    HK3 = HK2.Nodes.Add("VCW 204/3-E E")
                    HK3.Tag = "340"
                    HK3 = HK2.Nodes.Add("VCW 254/3-E E")
                    HK3.Tag = "341"

                    HK3 = HK2.Nodes.Add("VCW 194/3-C")
                    HK3.Tag = "342"
                    HK3 = HK2.Nodes.Add("VCW 244/3-C")
                    HK3.Tag = "343"

                    'Brennwertkessel
                    HK1 = .Nodes.Add("Brennwertkessel")
                    HK1.Tag = "0"

                    HK2 = HK1.Nodes.Add("ecoVIT")
                    HK2.Tag = "0"

                    ' Display order follows the Add calls, not the tag values: these tags,
                    ' 101–110, are lower than those of the category shown above them.
                    HK3 = HK2.Nodes.Add("VKK 226")
                    HK3.Tag = "101"
                    HK3 = HK2.Nodes.Add("VKK 266")
                    HK3.Tag = "102"
                    HK3 = HK2.Nodes.Add("VKK 366")
                    HK3.Tag = "103"
                    HK3 = HK2.Nodes.Add("VKK 476")
                    HK3.Tag = "104"
                    HK3 = HK2.Nodes.Add("VKK 656")
                    HK3.Tag = "105"
                    HK3 = HK2.Nodes.Add("VKK 226/4")
                    HK3.Tag = "106"
                    HK3 = HK2.Nodes.Add("VKK 266/4")
                    HK3.Tag = "107"
                    HK3 = HK2.Nodes.Add("VKK 366/4")
                    HK3.Tag = "108"
                    HK3 = HK2.Nodes.Add("VKK 476/4")
                    HK3.Tag = "109"
                    HK3 = HK2.Nodes.Add("VKK 656/4")
                    HK3.Tag = "110"


                    HK2 = HK1.Nodes.Add("ecoCRAFT")
                    HK2.Tag = "0"

                    HK3 = HK2.Nodes.Add("VKK 806")
                    HK3.Tag = "120"
                    HK3 = HK2.Nodes.Add("VKK 1206")
                    HK3.Tag = "121"
                    HK3 = HK2.Nodes.Add("VKK 1606")
                    HK3.Tag = "122"
                    HK3 = HK2.Nodes.Add("VKK 2006")
                    HK3.Tag = "123"
                    HK3 = HK2.Nodes.Add("VKK 2406")
                    HK3.Tag = "124"
                    HK3 = HK2.Nodes.Add("VKK 2806")
                    HK3.Tag = "125"
                    HK3 = HK2.Nodes.Add("VKK 806/3")
                    HK3.Tag = "126"
                    HK3 = HK2.Nodes.Add("VKK 1206/3")
                    HK3.Tag = "127"
                    HK3 = HK2.Nodes.Add("VKK 1606/3")
                    HK3.Tag = "128"
                    HK3 = HK2.Nodes.Add("VKK 2006/3")
                    HK3.Tag = "129"
                    HK3 = HK2.Nodes.Add("VKK 2406/3")
                    HK3.Tag = "130"
                    HK3 = HK2.Nodes.Add("VKK 2806/3")
                    HK3.Tag = "131"


                    ' These labels share a base name and differ only in a suffix, yet each gets
                    ' its own tag from 140 to 145, which is all the selection routine looks at.
                    HK2 = HK1.Nodes.Add("icoVIT exclusiv")
                    HK2.Tag = "0"

                    HK3 = HK2.Nodes.Add("VKO 246/2-5 15 kW")
                    HK3.Tag = "140"
                    HK3 = HK2.Nodes.Add("VKO 246/2-5 19 kW")
                    HK3.Tag = "141"
                    HK3 = HK2.Nodes.Add("VKO 246/2-5 24 kW")
                    HK3.Tag = "142"
                    HK3 = HK2.Nodes.Add("VKO 246 15 kW")
                    HK3.Tag = "143"
                    HK3 = HK2.Nodes.Add("VKO 246 19 kW")
                    HK3.Tag = "144"
                    HK3 = HK2.Nodes.Add("VKO 246 24 kW")
                    HK3.Tag = "145"

                    HK2 = HK1.Nodes.Add("ecoTEC exclusiv")
                    HK2.Tag = "0"

                    HK3 = HK2.Nodes.Add("VC 146/4-7")
                    HK3.Tag = "230"
                    HK3 = HK2.Nodes.Add("VC 206/4-7")
                    HK3.Tag = "231"
                    HK3 = HK2.Nodes.Add("VC 276/4-7")
                    HK3.Tag = "232"
                    HK3 = HK2.Nodes.Add("VC 356/4-7")
                    HK3.Tag = "233"
                    HK3 = HK2.Nodes.Add("VC 466/4-7")
                    HK3.Tag = "234"
                    HK3 = HK2.Nodes.Add("VC 656/4-7")
                    HK3.Tag = "235"


                    HK2 = HK1.Nodes.Add("ecoTEC")
                    HK2.Tag = "0"

                    HK3 = HK2.Nodes.Add("VC 136-E")
                    HK3.Tag = "240"
                    HK3 = HK2.Nodes.Add("VC 206-E")
                    HK3.Tag = "241"
                    HK3 = HK2.Nodes.Add("VC 276-E")
                    HK3.Tag = "242"
                    HK3 = HK2.Nodes.Add("VC 356-E")
                    HK3.Tag = "243"
                    HK3 = HK2.Nodes.Add("VC 466-E")
                    HK3.Tag = "244"

                    HK3 = HK2.Nodes.Add("VC 126/2-C")
                    HK3.Tag = "245"

                    HK3 = HK2.Nodes.Add("VC 196/2-C")
                    HK3.Tag = "246"
                    HK3 = HK2.Nodes.Add("VC 246/2-C")
                    HK3.Tag = "247"

                    HK3 = HK2.Nodes.Add("VC 656-E")
                    HK3.Tag = "248"

                    HK2 = HK1.Nodes.Add("ecoTEC plus")
                    HK2.Tag = "0"

                    HK3 = HK2.Nodes.Add("VC 126/3-5")
                    HK3.Tag = "260"
                    HK3 = HK2.Nodes.Add("VC 196/3-5")
                    HK3.Tag = "261"
                    HK3 = HK2.Nodes.Add("VC 246/3-5")
                    HK3.Tag = "262"
                    HK3 = HK2.Nodes.Add("VC 306/3-5")
                    HK3.Tag = "263"


                    HK2 = HK1.Nodes.Add("ecoCOMPACT")
                    HK2.Tag = "0"

                    HK3 = HK2.Nodes.Add("VSC 126/2-C 140")
                    HK3.Tag = "280"
                    HK3 = HK2.Nodes.Add("VSC 196/2-C 150")
                    HK3.Tag = "281"
                    HK3 = HK2.Nodes.Add("VSC 246/2-C 210")
                    HK3.Tag = "282"
                    HK3 = HK2.Nodes.Add("VSC 126/3-5 140")
                    HK3.Tag = "283"
                    HK3 = HK2.Nodes.Add("VSC 196/3-5 150")
                    HK3.Tag = "284"
                    HK3 = HK2.Nodes.Add("VSC 246/3-5 210")
                    HK3.Tag = "285"

                    HK2 = HK1.Nodes.Add("auroCOMPACT")
                    HK2.Tag = "0"

                    HK3 = HK2.Nodes.Add("VSC S 126/2-C 180H")
                    HK3.Tag = "290"
                    HK3 = HK2.Nodes.Add("VSC S 196/2-C 200H")
                    HK3.Tag = "291"
                    HK3 = HK2.Nodes.Add("VSC S 126/3-5 180")
                    HK3.Tag = "292"
                    HK3 = HK2.Nodes.Add("VSC S 196/3-5 200")
                    HK3.Tag = "293"

                    HK2 = HK1.Nodes.Add("ecoTEC")
                    HK2.Tag = "0"

                    HK3 = HK2.Nodes.Add("VCW 196/2-C")
                    HK3.Tag = "350"
                    HK3 = HK2.Nodes.Add("VCW 246/2-C")
                    HK3.Tag = "351"
                    HK3 = HK2.Nodes.Add("VCW 196/3-5")
                    HK3.Tag = "352"
                    HK3 = HK2.Nodes.Add("VCW 246/3-5")
                    HK3.Tag = "353"

                    HK2 = HK1.Nodes.Add("ecoTEC plus")
                    HK2.Tag = "0"

                    HK3 = HK2.Nodes.Add("VCI 196/3-5")
                    HK3.Tag = "360"
                    HK3 = HK2.Nodes.Add("VCI 246/3-5")
                    HK3.Tag = "361"

                    'Wärmepumpen Sole/Wasser
                    HK1 = .Nodes.Add("Wärmepumpe Sole/Wasser")
                    HK1.Tag = "0"

                    HK2 = HK1.Nodes.Add("geoTHERM")
                    HK2.Tag = "0"

                    HK3 = HK2.Nodes.Add("VWS 61/2")
                    HK3.Tag = "500"
                    HK3 = HK2.Nodes.Add("VWS 81/2")
                    HK3.Tag = "501"
                    HK3 = HK2.Nodes.Add("VWS 101/2")
                    HK3.Tag = "502"
                    HK3 = HK2.Nodes.Add("VWS 141/2")
                    HK3.Tag = "503"
                    HK3 = HK2.Nodes.Add("VWS 171/2")
                    HK3.Tag = "504"
                    HK3 = HK2.Nodes.Add("VWS 220/2")
                    HK3.Tag = "505"
                    HK3 = HK2.Nodes.Add("VWS 300/2")
                    HK3.Tag = "506"
                    HK3 = HK2.Nodes.Add("VWS 380/2")
                    HK3.Tag = "507"
                    HK3 = HK2.Nodes.Add("VWS 460/2")
                    HK3.Tag = "508"
                    HK3 = HK2.Nodes.Add("VWS 22/1 P")
                    HK3.Tag = "509"
                    HK3 = HK2.Nodes.Add("VWS 28/1 P")
                    HK3.Tag = "510"
                    HK3 = HK2.Nodes.Add("VWS 38/1 P")
                    HK3.Tag = "511"
                    HK3 = HK2.Nodes.Add("VWS 44/1 P")
                    HK3.Tag = "512"


                    HK2 = HK1.Nodes.Add("geoTHERM plus")
                    HK2.Tag = "0"

                    HK3 = HK2.Nodes.Add("VWS 62/2")
                    HK3.Tag = "550"
                    HK3 = HK2.Nodes.Add("VWS 82/2")
                    HK3.Tag = "551"
                    HK3 = HK2.Nodes.Add("VWS 102/2")
                    HK3.Tag = "552"
                    ' Tags skip from 552 to 570 inside this group, and the next group continues at
                    ' 580. The water/water category later reuses the 520 and 560 blocks, so the
                    ' tag blocks interleave across categories without colliding.
                    HK3 = HK2.Nodes.Add("VWS 64/2")
                    HK3.Tag = "570"
                    HK3 = HK2.Nodes.Add("VWS 84/2")
                    HK3.Tag = "571"
                    HK3 = HK2.Nodes.Add("VWS 104/2")
                    HK3.Tag = "572"

                    HK2 = HK1.Nodes.Add("geoTHERM exclusiv")
                    HK2.Tag = "0"

                    HK3 = HK2.Nodes.Add("VWS 63/2")
                    HK3.Tag = "580"
                    HK3 = HK2.Nodes.Add("VWS 83/2")
                    HK3.Tag = "581"
                    HK3 = HK2.Nodes.Add("VWS 103/2")
                    HK3.Tag = "582"

                    'Wärmepumpen Wasser/Wasser

                    HK1 = .Nodes.Add("Wärmepumpe Wasser/Wasser")
                    HK1.Tag = "0"

                    HK2 = HK1.Nodes.Add("geoTHERM")
                    HK2.Tag = "0"

                    ' This category follows the ground-source model list with tags 520–532, placed
                    ' between the 500–512 block and the 540 block of the air-source models.
                    HK3 = HK2.Nodes.Add("VWW 61/2")
                    HK3.Tag = "520"
                    HK3 = HK2.Nodes.Add("VWW 81/2")
                    HK3.Tag = "521"
                    HK3 = HK2.Nodes.Add("VWW 101/2")
                    HK3.Tag = "522"
                    HK3 = HK2.Nodes.Add("VWW 141/2")
                    HK3.Tag = "523"
                    HK3 = HK2.Nodes.Add("VWW 171/2")
                    HK3.Tag = "524"
                    HK3 = HK2.Nodes.Add("VWW 220/2")
                    HK3.Tag = "525"
                    HK3 = HK2.Nodes.Add("VWW 300/2")
                    HK3.Tag = "526"
                    HK3 = HK2.Nodes.Add("VWW 380/2")
                    HK3.Tag = "527"
                    HK3 = HK2.Nodes.Add("VWW 460/2")
                    HK3.Tag = "528"
                    HK3 = HK2.Nodes.Add("VWW 22/1 P")
                    HK3.Tag = "529"
                    HK3 = HK2.Nodes.Add("VWW 28/1 P")
                    HK3.Tag = "530"
                    HK3 = HK2.Nodes.Add("VWW 38/1 P")
                    HK3.Tag = "531"
                    HK3 = HK2.Nodes.Add("VWW 44/1 P")
                    HK3.Tag = "532"

                    HK2 = HK1.Nodes.Add("geoTHERM plus")
                    HK2.Tag = "0"

                    HK3 = HK2.Nodes.Add("VWW 62/2")
                    HK3.Tag = "560"
                    HK3 = HK2.Nodes.Add("VWW 82/2")
                    HK3.Tag = "561"
                    HK3 = HK2.Nodes.Add("VWW 102/2")
                    HK3.Tag = "562"

                    'Wärmepumpen Luft/Wasser

                    HK1 = .Nodes.Add("Wärmepumpe Luft/Wasser")
                    HK1.Tag = "0"

                    HK2 = HK1.Nodes.Add("geoTHERM")
                    HK2.Tag = "0"

                    HK3 = HK2.Nodes.Add("VWL 71")
                    HK3.Tag = "540"
                    HK3 = HK2.Nodes.Add("VWL 91")
                    HK3.Tag = "541"

                    ' Only the solar collector category is tagged inside 3000 To 3007. That range
                    ' makes the selection routine shrink the tree and show the collector-count
                    ' field, and the same range is also listed separately in the web-address case.
                    HK1 = .Nodes.Add("Solarkollektoren")
                    HK1.Tag = "0"

                    HK2 = HK1.Nodes.Add("auroTHERM")
                    HK2.Tag = "0"

                    ' Tags 3000 and 3001 open the collector range. A collector tagged outside 3000
                    ' To 3007 would not bring up the collector-count field.
                    HK3 = HK2.Nodes.Add("VFK 145 V")
                    HK3.Tag = "3000"
                    HK3 = HK2.Nodes.Add("VFK 145 H")
                    HK3.Tag = "3001"

                    HK2 = HK1.Nodes.Add("auroTHERM plus")
                    HK2.Tag = "0"

                    HK3 = HK2.Nodes.Add("VFK 150 V")
                    HK3.Tag = "3002"
                    HK3 = HK2.Nodes.Add("VFK 150 H")
                    HK3.Tag = "3003"

                    HK2 = HK1.Nodes.Add("auroTHERM exclusic")
                    HK2.Tag = "0"

                    HK3 = HK2.Nodes.Add("VTK 570")
                    HK3.Tag = "3004"
                    HK3 = HK2.Nodes.Add("VTK 1140")
                    HK3.Tag = "3005"
                    HK3 = HK2.Nodes.Add("VTK 5702")
                    HK3.Tag = "3006"
                    HK3 = HK2.Nodes.Add("VTK 11402")
                    HK3.Tag = "3007"

                    ' Collapse acts only on the group and the category last assigned here, the
                    ' solar collector ones.
                    HK2.Collapse()
                    HK1.Collapse()

                    ' Resets the buttons and layout to the heading state after the rebuild, so a
                    ' model selected earlier from another catalogue cannot leave the buttons
                    ' enabled.
                    Herstellerdatenbank_Erzeuger_Selektieren(0)
                End With

            ' Second catalogue, covering heat pumps only, with model tags 1–18 for the
            ' ground-source groups and 37–40 for the air-source group. These fall in the 1 To 36
            ' and 37 To 40 ranges of the selection routine, which give the two kinds different web
            ' addresses.
            Case 1
                With TreeView_Erzeuger_Herstellerdatenbank_Detail
                    .Nodes.Clear()

                    Dim HK1 = .Nodes.Add("Sole/Wasser Wärmepumpe")
                    HK1.Tag = "0"

                    Dim HK2 = HK1.Nodes.Add("Thermia Diplomat")
                    HK2.Tag = "0"

                    ' The same model labels repeat in each group of this category; tags 1–6, 7–12
                    ' and 13–18 tell them apart.
                    Dim HK3 = HK2.Nodes.Add("Typ 4")
                    HK3.Tag = "1"
                    HK3 = HK2.Nodes.Add("Typ 6")
                    HK3.Tag = "2"
                    HK3 = HK2.Nodes.Add("Typ 8")
                    HK3.Tag = "3"
                    HK3 = HK2.Nodes.Add("Typ 10")
                    HK3.Tag = "4"
                    HK3 = HK2.Nodes.Add("Typ 12")
                    HK3.Tag = "5"
                    HK3 = HK2.Nodes.Add("Typ 16")
                    HK3.Tag = "6"


                    HK2 = HK1.Nodes.Add("Thermia Diplomat Duo")
                    HK2.Tag = "0"

                    HK3 = HK2.Nodes.Add("Typ 4")
                    HK3.Tag = "7"
                    HK3 = HK2.Nodes.Add("Typ 6")
                    HK3.Tag = "8"
                    HK3 = HK2.Nodes.Add("Typ 8")
                    HK3.Tag = "9"
                    HK3 = HK2.Nodes.Add("Typ 10")
                    HK3.Tag = "10"
                    HK3 = HK2.Nodes.Add("Typ 12")
                    HK3.Tag = "11"
                    HK3 = HK2.Nodes.Add("Typ 16")
                    HK3.Tag = "12"

                    HK2 = HK1.Nodes.Add("Comfort")
                    HK2.Tag = "0"

                    HK3 = HK2.Nodes.Add("Typ 4")
                    HK3.Tag = "13"
                    HK3 = HK2.Nodes.Add("Typ 6")
                    HK3.Tag = "14"
                    HK3 = HK2.Nodes.Add("Typ 8")
                    HK3.Tag = "15"
                    HK3 = HK2.Nodes.Add("Typ 10")
                    HK3.Tag = "16"
                    HK3 = HK2.Nodes.Add("Typ 12")
                    HK3.Tag = "17"
                    HK3 = HK2.Nodes.Add("Typ 16")
                    HK3.Tag = "18"


                    HK1 = .Nodes.Add("Luft/Wasser Wärmepumpe")
                    HK1.Tag = "0"

                    HK2 = HK1.Nodes.Add("Atria")
                    HK2.Tag = "0"

                    HK3 = HK2.Nodes.Add("Typ 6")
                    ' Tags jump from 18 to 37, so the air-source models land in the separate 37 To
                    ' 40 range and get their own web address.
                    HK3.Tag = "37"
                    HK3 = HK2.Nodes.Add("Typ 8")
                    HK3.Tag = "38"
                    HK3 = HK2.Nodes.Add("Typ 10")
                    HK3.Tag = "39"
                    HK3 = HK2.Nodes.Add("Typ 12")
                    HK3.Tag = "40"

                    HK2.Collapse()
                    HK1.Collapse()

                    Herstellerdatenbank_Erzeuger_Selektieren(0)
                End With

        End Select

    End Sub

    ''' <summary>
    ''' Reacts to a click in the manufacturer tree, not the detail tree, and reads the clicked
    ''' node's Name rather than its Tag as the manufacturer code. For example, a node named "10"
    ''' rebuilds the large catalogue. A Name that is not numeric text makes CInt throw, and the
    ''' empty catch then leaves the detail tree unchanged without any message.
    ''' </summary>
    Private Sub TreeView_Erzeuger_Herstellerdatenbank_NodeMouseClick(ByVal sender As Object, _
                                                            ByVal e As System.Windows.Forms.TreeNodeMouseClickEventArgs) _
                                                            Handles TreeView_Erzeuger_Herstellerdatenbank.NodeMouseClick
        Try
            ' The Integer from CInt is widened to Single and converted back to Integer on the
            ' call; whole codes such as 0, 1 and 10 pass through unchanged.
            Dim Hersteller As Single = CInt(e.Node.Name)
            Call Auswahl_Herstellerwerte_Erzeuger_fuellen(Hersteller)
        Catch ex As Exception

        End Try

    End Sub

    ''' <summary>
    ''' Recomputes the buttons and layout from the selected detail node on both KeyDown and KeyUp,
    ''' so arrow-key navigation updates the state just as mouse clicks do. Handling KeyUp as well
    ''' reads the selection again once the key is released, from whatever node is selected then.
    ''' </summary>
    Private Sub TreeView_Erzeuger_Herstellerdatenbank_Detail_Key(ByVal sender As Object, _
                                                                 ByVal e As System.Windows.Forms.KeyEventArgs) _
                                                                 Handles TreeView_Erzeuger_Herstellerdatenbank_Detail.KeyDown, _
                                                                         TreeView_Erzeuger_Herstellerdatenbank_Detail.KeyUp
        Try
            ' SelectedNode is Nothing when no node is selected, for instance right after the tree
            ' was cleared. The resulting exception is swallowed and the state stays as the last
            ' call left it. The string Tag is converted implicitly, e.g. "3002" to 3002.
            Dim Nummer As Single = TreeView_Erzeuger_Herstellerdatenbank_Detail.SelectedNode.Tag
            Call Herstellerdatenbank_Erzeuger_Selektieren(Nummer)
        Catch ex As Exception

        End Try

    End Sub

    ''' <summary>
    ''' Takes the clicked node from the event arguments rather than SelectedNode, so the state
    ''' follows the node under the mouse even when the click does not change the selection.
    ''' </summary>
    Private Sub TreeView_Erzeuger_Herstellerdatenbank_Detail_Auswahl(ByVal sender As Object, _
                                                                    ByVal e As System.Windows.Forms.TreeNodeMouseClickEventArgs) _
                                                                    Handles TreeView_Erzeuger_Herstellerdatenbank_Detail.NodeMouseClick
        Try
            ' A heading node yields 0 and disables the buttons; a model node such as "541" yields
            ' 541 and enables them.
            Dim Nummer As Single = e.Node.Tag
            Call Herstellerdatenbank_Erzeuger_Selektieren(Nummer)
        Catch ex As Exception

        End Try

    End Sub

    ''' <summary>
    ''' Derives all selection-dependent UI state from one node code in three independent Select
    ''' blocks: enabling of the buttons, tree height with visibility of the collector count, and the
    ''' web address. Code 0 means a heading or a placeholder.
    ''' </summary>
    Private Sub Herstellerdatenbank_Erzeuger_Selektieren(ByVal Nummer As Integer)

        Select Case Nummer

            ' Only 0 disables. Any other code, including one that no catalogue uses, enables both
            ' buttons.
            Case 0
                Button_Erzeuger_Herstellerdaten_Uebernehmen.Enabled = False
                Button_Erzeuger_Herstellerdaten_Internet.Enabled = False


            Case Else
                Button_Erzeuger_Herstellerdaten_Uebernehmen.Enabled = True
                Button_Erzeuger_Herstellerdaten_Internet.Enabled = True

        End Select

        Select Case Nummer

            ' Solar collectors need the extra collector-count field, so the tree is shortened from
            ' 350 to 318 pixels to make room for the label and input made visible here.
            Case 3000 To 3007 ' Solarkollektoren
                TreeView_Erzeuger_Herstellerdatenbank_Detail.Height = 318

                Label1_Hersteller_Anzahl_Kollektoren.Visible = True
                Hersteller_Anzahl_Kollektoren.Visible = True

            ' Every other code, 0 included, restores the full height and hides the count controls,
            ' so switching from a collector to a boiler removes the field again.
            Case Else
                TreeView_Erzeuger_Herstellerdatenbank_Detail.Height = 350

                Label1_Hersteller_Anzahl_Kollektoren.Visible = False
                Hersteller_Anzahl_Kollektoren.Visible = False

        End Select

        ' Sets the shared Internetseite field that the web button reads. Codes outside the listed
        ' ranges, including 0 and 41 To 99, match no case and keep the previous address; for 0
        ' this has no effect on the user, because the web button is disabled then.
        Select Case Nummer

            Case 1 To 36  ' Thermia Erdwärmepumpen, Links zu den Produkten
                Internetseite = "http://www.multitherm.de/thermia-erdwaermepumpen-erdwaermenutzung.html"

            Case 37 To 40 ' Thermia Luft Wärmpumpe, Links zu den Produkten
                Internetseite = "http://www.multitherm.de/thermia-luftwaermepumpen-atria.html"

            ' One case covers both the boiler and heat pump codes of the large catalogue (101–582)
            ' and its solar collectors (3000–3007), giving them all a single address.
            Case 100 To 1999, 3000 To 3007
                Internetseite = "http://www.vaillant.de/"

        End Select

    End Sub

    ''' <summary>
    ''' Opens the address last stored in Internetseite by the selection routine, through the
    ''' system's handler for that address.
    ''' </summary>
    Private Sub Button_Herstellerdaten_Erzeuger_Internet_Click(ByVal sender As Object, ByVal e As System.EventArgs) _
                                                        Handles Button_Erzeuger_Herstellerdaten_Internet.Click
        Try
            ' The address is passed as the file name of the process to start; if the process
            ' cannot be started, the exception lands in the catch below.
            Dim ProcessInfo As New ProcessStartInfo(Internetseite)
            System.Diagnostics.Process.Start(ProcessInfo)
        Catch ex As Exception
            ' Any failure to open the address is reported in an error message box titled with the
            ' application title, unlike the tree handlers, which fail silently.
            MessageBox.Show("Die Webseite konnte nicht geöffnet werden.", My.Application.Info.Title, MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try

    End Sub

End Class
