Partial Class Form_Anlage_4701_10_Heizung_Detail
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Fills the product tree for the manufacturer number passed in. Only 0, 10 and 1 have a
    ''' branch. Every leaf carries its model key as a string in Tag. Every heading, and the
    ''' placeholder for 0, carries "0", so a Tag of "0" never names a model.
    ''' </summary>
    Private Sub Auswahl_Herstellerwerte_Erzeuger_fuellen(Hersteller As Integer)

        ' A value other than 0, 10 or 1 matches no Case. The tree is then neither cleared nor
        ' refilled, and the selection routine is not called, so whatever the tree held before
        ' stays on screen.
        Select Case Hersteller
            ' Branch for manufacturer 0. It builds a tree with a single node, so "0", the same Tag
            ' the headings of the other branches carry, is the only Tag the user can reach here.
            ' No node in this tree holds a model key, so a selection made in this state cannot
            ' point at a model.
            Case 0
                ' Inside the With block, a bare .Nodes is the control's root collection.
                ' MyTreeNode.Nodes, used in the other branches, is the child collection of one
                ' node. Adding to the wrong collection changes the depth at which a node appears,
                ' not just its position.
                With TreeView_Erzeuger_Herstellerdatenbank_Detail
                    ' Removes the nodes of any earlier call first. Otherwise switching
                    ' manufacturer would append this list below the previous one.
                    .Nodes.Clear()
                    ' This branch needs only one node, so it declares no sub-node variables. The
                    ' variable is local to this Case block and does not carry over to branch 10 or
                    ' branch 1.
                    Dim MyTreeNode As TreeNode
                    ' For manufacturer 0 the tree holds only this message node. Its Tag is "0", as
                    ' on the headings, so it carries no model key.
                    MyTreeNode = .Nodes.Add("Daten wurden noch nicht freigegeben!")
                    ' Giving the message node a Tag keeps the rule that no node in any branch is
                    ' left without one. A reader of Tag gets the same "0" here that it would get
                    ' from a heading in branch 10 or 1.
                    MyTreeNode.Tag = "0"
                    ' Collapses the message node. Branches 10 and 1 likewise call Collapse on
                    ' their last heading and root just before they call the selection routine.
                    MyTreeNode.Collapse()

                    ' Called only after the tree holds its final node. The selection routine then
                    ' sees the finished tree, not one that is half built.
                    Call Herstellerdatenbank_Erzeuger_Selektieren(0)
                End With
            ' Branch for manufacturer 10. It builds eleven roots: a 55/45 root and a 35/28 root
            ' for each of low-temperature boilers, condensing boilers, brine/water, water/water
            ' and air/water heat pumps, then one solar collector root. Checked across all eleven
            ' roots, no leaf key in this branch is used twice, so a key picks out exactly one
            ' leaf.
            Case 10
                ' Same TreeView as in branch 0 and branch 1. The three branches fill one shared
                ' control, and each replaces what the previous call left in it.
                With TreeView_Erzeuger_Herstellerdatenbank_Detail
                    ' Removes branch 0's message node or branch 1's heat pump roots before the
                    ' eleven roots below are added. The tree stays empty from here until the first
                    ' root is added.
                    .Nodes.Clear()

                    ' Kessel - Niedertemperatur '
                    Dim MyTreeNode, MySubTreeNode, MySubSubTreeNode As TreeNode
                    ' Root heading for low-temperature boilers at 55/45. Within this root, keys
                    ' run from 150 to 343 with gaps between series. A key cannot be worked out
                    ' from a node's position.
                    MyTreeNode = .Nodes.Add("Niedertemperaturkessel 55/45")
                    ' Roots appear in the order they are added. This one comes first, then its
                    ' 35/28 copy, then the condensing, heat pump and solar roots. Moving a whole
                    ' root block changes only where it is shown, because no key depends on
                    ' position.
                    MyTreeNode.Tag = "0"

                    '~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~'
                    '~ IroVIT
                    '~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~'
                    MySubTreeNode = MyTreeNode.Nodes.Add("iroVIT")
                    ' Series headings get "0" like the root. In this branch a Tag of "0" is what
                    ' marks a heading, while leaf keys run from 101 to 3007.
                    MySubTreeNode.Tag = "0"

                    ' The Tag must be set right after each Add. MySubSubTreeNode is reassigned by
                    ' the next Add, and a node left without a Tag would carry no key.
                    MySubSubTreeNode = MySubTreeNode.Nodes.Add("VKO UNIT 179/5")
                    ' Keys are stored as strings, not numbers. Code reading Tag has to convert
                    ' before comparing or calculating, e.g. "150" to 150.
                    MySubSubTreeNode.Tag = "150"
                    ' Within a series the keys rise by one in list order, 150 to 155 here. VKO
                    ' UNIT 249/5 is the second entry, so its key is 150 + 1 = 151, and its 35/28
                    ' partner further down is 1151.
                    MySubSubTreeNode = MySubTreeNode.Nodes.Add("VKO UNIT 249/5")
                    MySubSubTreeNode.Tag = "151"
                    MySubSubTreeNode = MySubTreeNode.Nodes.Add("VKO UNIT 309/5")
                    MySubSubTreeNode.Tag = "152"
                    MySubSubTreeNode = MySubTreeNode.Nodes.Add("VKO UNIT 379/5")
                    MySubSubTreeNode.Tag = "153"
                    MySubSubTreeNode = MySubTreeNode.Nodes.Add("VKO UNIT 439/5")
                    ' Fifth iroVIT model: 150 + 4 = 154. In the 35/28 root the same text is keyed
                    ' 1154.
                    MySubSubTreeNode.Tag = "154"
                    MySubSubTreeNode = MySubTreeNode.Nodes.Add("VKO UNIT 509/5")
                    ' 155 ends iroVIT. The next series starts at 160, so 156 to 159 are not used
                    ' under either low-temperature root. A new iroVIT size could take 156 here and
                    ' 1156 in the copy without touching any other key.
                    MySubSubTreeNode.Tag = "155"

                    '~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~'
                    '~ atmoCRAFT
                    '~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~'
                    MySubTreeNode = MyTreeNode.Nodes.Add("atmoCRAFT")
                    ' atmoCRAFT heading, added to MyTreeNode, which still holds the 55/45
                    ' low-temperature root at this point. Series headings follow the Add order of
                    ' the code, so this one is shown second under the root.
                    MySubTreeNode.Tag = "0"

                    ' atmoCRAFT uses 160 to 167 for VK and 170 to 177 for VKM. The gap at 168 and
                    ' 169 belongs to no model in this tree.
                    MySubSubTreeNode = MySubTreeNode.Nodes.Add("VK 654")
                    ' First atmoCRAFT key. The same VK 654 text is keyed 1160 in the 35/28 copy,
                    ' so a change to this key needs the matching change there.
                    MySubSubTreeNode.Tag = "160"
                    MySubSubTreeNode = MySubTreeNode.Nodes.Add("VK 754")
                    MySubSubTreeNode.Tag = "161"
                    MySubSubTreeNode = MySubTreeNode.Nodes.Add("VK 854")
                    MySubSubTreeNode.Tag = "162"
                    MySubSubTreeNode = MySubTreeNode.Nodes.Add("VK 1054")
                    MySubSubTreeNode.Tag = "163"
                    MySubSubTreeNode = MySubTreeNode.Nodes.Add("VK 1154")
                    MySubSubTreeNode.Tag = "164"
                    MySubSubTreeNode = MySubTreeNode.Nodes.Add("VK 1304")
                    MySubSubTreeNode.Tag = "165"
                    MySubSubTreeNode = MySubTreeNode.Nodes.Add("VK 1504")
                    MySubSubTreeNode.Tag = "166"
                    MySubSubTreeNode = MySubTreeNode.Nodes.Add("VK 1854")
                    ' VK 1854 ends the VK run at 167, eight models from 160. Its 35/28 partner is
                    ' 1167.
                    MySubSubTreeNode.Tag = "167"
                    ' The VKM run starts a fresh ten at 170 rather than going on from 167. New
                    ' models should take an unused key, not the next number after the last entry.
                    MySubSubTreeNode = MySubTreeNode.Nodes.Add("VKM 1304")
                    MySubSubTreeNode.Tag = "170"
                    MySubSubTreeNode = MySubTreeNode.Nodes.Add("VKM 1504")
                    MySubSubTreeNode.Tag = "171"
                    MySubSubTreeNode = MySubTreeNode.Nodes.Add("VKM 1704")
                    MySubSubTreeNode.Tag = "172"
                    MySubSubTreeNode = MySubTreeNode.Nodes.Add("VKM 2104")
                    MySubSubTreeNode.Tag = "173"
                    MySubSubTreeNode = MySubTreeNode.Nodes.Add("VKM 2304")
                    MySubSubTreeNode.Tag = "174"
                    MySubSubTreeNode = MySubTreeNode.Nodes.Add("VKM 2604")
                    MySubSubTreeNode.Tag = "175"
                    MySubSubTreeNode = MySubTreeNode.Nodes.Add("VKM 3004")
                    MySubSubTreeNode.Tag = "176"
                    MySubSubTreeNode = MySubTreeNode.Nodes.Add("VKM 3304")
                    ' 177 ends atmoCRAFT. With 8 VK and 8 VKM leaves, 16 in all, this is the
                    ' largest series under the low-temperature root. Its 35/28 partner is 1177.
                    MySubSubTreeNode.Tag = "177"

                    '~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~'
                    '~ atmoVIT
                    '~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~'
                    MySubTreeNode = MyTreeNode.Nodes.Add("atmoVIT")
                    ' Third series heading of the 55/45 low-temperature root, after iroVIT and
                    ' atmoCRAFT. The copy under the 35/28 root is added in the same third
                    ' position.
                    MySubTreeNode.Tag = "0"

                    ' atmoVIT keys run 180 to 186 for the C models, then 190 to 197 for the E and
                    ' VKS models, which again leaves a gap.
                    MySubSubTreeNode = MySubTreeNode.Nodes.Add("VK 84-C")
                    ' 180 starts atmoVIT, one ten above the VKM run at 170. The seven C models
                    ' take 180 to 186, so 187 to 189 stay unused here and in the copy.
                    MySubSubTreeNode.Tag = "180"
                    MySubSubTreeNode = MySubTreeNode.Nodes.Add("VK 164-C")
                    MySubSubTreeNode.Tag = "181"
                    MySubSubTreeNode = MySubTreeNode.Nodes.Add("VK 224-C")
                    MySubSubTreeNode.Tag = "182"
                    MySubSubTreeNode = MySubTreeNode.Nodes.Add("VK 324-C")
                    MySubSubTreeNode.Tag = "183"
                    MySubSubTreeNode = MySubTreeNode.Nodes.Add("VK 404-C")
                    MySubSubTreeNode.Tag = "184"
                    MySubSubTreeNode = MySubTreeNode.Nodes.Add("VK 464-C")
                    MySubSubTreeNode.Tag = "185"
                    MySubSubTreeNode = MySubTreeNode.Nodes.Add("VK 564-C")
                    MySubSubTreeNode.Tag = "186"
                    MySubSubTreeNode = MySubTreeNode.Nodes.Add("VK 314-E")
                    ' VK 314-E starts the E run at 190 rather than at 187, the next free number.
                    ' The E run thus opens its own ten, as the VKM run does at 170.
                    MySubSubTreeNode.Tag = "190"
                    MySubSubTreeNode = MySubTreeNode.Nodes.Add("VK 364-E")
                    MySubSubTreeNode.Tag = "191"
                    MySubSubTreeNode = MySubTreeNode.Nodes.Add("VK 424-E")
                    MySubSubTreeNode.Tag = "192"
                    MySubSubTreeNode = MySubTreeNode.Nodes.Add("VK 474-E")
                    MySubSubTreeNode.Tag = "193"
                    ' The VKS models continue the E run with no new ten: VK 474-E is 193 and VKS
                    ' 114-E is 194. VK E and VKS models share the 190 block under one heading.
                    MySubSubTreeNode = MySubTreeNode.Nodes.Add("VKS 114-E")
                    MySubSubTreeNode.Tag = "194"
                    MySubSubTreeNode = MySubTreeNode.Nodes.Add("VKS 164-E")
                    MySubSubTreeNode.Tag = "195"
                    MySubSubTreeNode = MySubTreeNode.Nodes.Add("VKS 214-E")
                    MySubSubTreeNode.Tag = "196"
                    MySubSubTreeNode = MySubTreeNode.Nodes.Add("VKS 264-E")
                    ' 197 is the last atmoVIT key. Its 35/28 partner is 1197, and 198 and 199 are
                    ' unused.
                    MySubSubTreeNode.Tag = "197"

                    '~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~'
                    '~ Gaskessel VKU
                    '~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~'
                    MySubTreeNode = MyTreeNode.Nodes.Add("VKU")
                    ' Heading for the VKU series, which has three leaves. The copy under the 35/28
                    ' root keys them 1200 to 1202.
                    MySubTreeNode.Tag = "0"

                    ' VKU has three models at 200 to 202. The 203 to 209 range is not used in this
                    ' tree.
                    MySubSubTreeNode = MySubTreeNode.Nodes.Add("VKU 11-1XE")
                    ' 200 starts a fresh ten after atmoVIT's 197. The partner key in the 35/28
                    ' copy is 1200.
                    MySubSubTreeNode.Tag = "200"
                    MySubSubTreeNode = MySubTreeNode.Nodes.Add("VKU 16-1XE")
                    MySubSubTreeNode.Tag = "201"
                    MySubSubTreeNode = MySubTreeNode.Nodes.Add("VKU 21-1XE")
                    ' 202 ends VKU. The 35/28 copy likewise stops at 1202.
                    MySubSubTreeNode.Tag = "202"

                    '~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~'
                    '~ turboTEC
                    '~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~'
                    MySubTreeNode = MyTreeNode.Nodes.Add("turboTEC plus")
                    ' First of two headings with the text "turboTEC plus" under this root. A
                    ' search that returns the first heading with this text finds this one and
                    ' misses the VCW leaves 300 to 302 under the second.
                    MySubTreeNode.Tag = "0"

                    ' One heading holds two model lines: 210 to 212 for /4-5 and 213 to 216 for
                    ' /3-E and /3-C.
                    MySubSubTreeNode = MySubTreeNode.Nodes.Add("VC 95/4-5 E")
                    ' 210 starts the /4-5 models of turboTEC plus. VC 95, 195 and 245 take 210,
                    ' 211 and 212 in that order.
                    MySubSubTreeNode.Tag = "210"
                    MySubSubTreeNode = MySubTreeNode.Nodes.Add("VC 195/4-5 E")
                    MySubSubTreeNode.Tag = "211"
                    MySubSubTreeNode = MySubTreeNode.Nodes.Add("VC 245/4-5 E")
                    MySubSubTreeNode.Tag = "212"

                    ' The /3-E and /3-C models follow at 213, directly after 212, in the same
                    ' series and without a new ten. The blank line above has no effect on the
                    ' keys.
                    MySubSubTreeNode = MySubTreeNode.Nodes.Add("VC 105/3-E E")
                    MySubSubTreeNode.Tag = "213"
                    MySubSubTreeNode = MySubTreeNode.Nodes.Add("VC 205/3-E E")
                    MySubSubTreeNode.Tag = "214"
                    MySubSubTreeNode = MySubTreeNode.Nodes.Add("VC 255/3-E E")
                    MySubSubTreeNode.Tag = "215"
                    MySubSubTreeNode = MySubTreeNode.Nodes.Add("VC 195/3-C E")
                    ' 216 ends this turboTEC plus heading. 217 to 219 are unused, and the next
                    ' series starts at 220.
                    MySubSubTreeNode.Tag = "216"

                    '~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~'
                    '~ atmoTEC exklusiv
                    '~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~'
                    MySubTreeNode = MyTreeNode.Nodes.Add("atmoTEC exclusiv")
                    ' First "atmoTEC exclusiv" heading, holding the VC models 220 to 227. The
                    ' second heading with this text holds the VCW models 320 and 321.
                    MySubTreeNode.Tag = "0"
                    ' atmoTEC exclusiv keys run 220 to 227 under one heading.
                    MySubSubTreeNode = MySubTreeNode.Nodes.Add("VC 104/4-7 E")
                    ' 220 begins atmoTEC exclusiv, one ten above turboTEC plus. VC 104/4-7 E pairs
                    ' with 1220 in the 35/28 root.
                    MySubSubTreeNode.Tag = "220"
                    MySubSubTreeNode = MySubTreeNode.Nodes.Add("VC 204/4-7 E")
                    MySubSubTreeNode.Tag = "221"
                    MySubSubTreeNode = MySubTreeNode.Nodes.Add("VC 254/4-7 E")
                    MySubSubTreeNode.Tag = "222"
                    ' Same display text as the turboTEC plus entry keyed 211, but keyed 223 here.
                    ' Model texts repeat across series, so code that reads the tree must go by
                    ' Tag, never by node text.
                    MySubSubTreeNode = MySubTreeNode.Nodes.Add("VC 195/4-5 E")
                    MySubSubTreeNode.Tag = "223"
                    ' VC 104/3-E E starts the /3-E models at 224, right after the /4-7 run and the
                    ' repeated VC 195/4-5 E at 223.
                    MySubSubTreeNode = MySubTreeNode.Nodes.Add("VC 104/3-E E")
                    MySubSubTreeNode.Tag = "224"
                    MySubSubTreeNode = MySubTreeNode.Nodes.Add("VC 204/3-E E")
                    MySubSubTreeNode.Tag = "225"
                    MySubSubTreeNode = MySubTreeNode.Nodes.Add("VC 254/3-E E")
                    MySubSubTreeNode.Tag = "226"
                    MySubSubTreeNode = MySubTreeNode.Nodes.Add("VC 194/3-C E")
                    ' 227 is the last key before the jump to 270. 228 and 229 are unused in this
                    ' branch, since the condensing keys start their own run at 230.
                    MySubSubTreeNode.Tag = "227"

                    '~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~'
                    '~ atmoTEC COMPACT
                    '~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~'
                    MySubTreeNode = MyTreeNode.Nodes.Add("atmoCOMPACT")
                    ' The heading shows "atmoCOMPACT" and holds one leaf. Its 35/28 copy shows the
                    ' same text.
                    MySubTreeNode.Tag = "0"
                    ' This series has a single model. The key 270 leaves 228 to 269 free in this
                    ' part of the list, apart from condensing keys that fall inside it (230 to
                    ' 263).
                    MySubSubTreeNode = MySubTreeNode.Nodes.Add("VSC 194-C 150 E")
                    ' Partner key 1270 in the 35/28 copy. Under this root, 271 to 299 hold no
                    ' model, although the condensing root takes 280 to 285 and 290 to 293 from
                    ' that span.
                    MySubSubTreeNode.Tag = "270"

                    '~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~'
                    '~ VCW-B
                    '~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~'

                    MySubTreeNode = MyTreeNode.Nodes.Add("turboTEC plus")
                    ' MySubTreeNode is reassigned here, so the Adds that follow go under this
                    ' second heading, not under the first heading with the same text.
                    MySubTreeNode.Tag = "0"
                    ' Second heading named "turboTEC plus" under this same root. This one holds
                    ' the VCW models 300 to 302, apart from the VC models 210 to 216 under the
                    ' first. Heading texts are not unique either.
                    MySubSubTreeNode = MySubTreeNode.Nodes.Add("VCW 195/4-5 E")
                    ' 300 starts the VCW leaves of this root, 30 above atmoCOMPACT's 270. The
                    ' partner key is 1300.
                    MySubSubTreeNode.Tag = "300"
                    MySubSubTreeNode = MySubTreeNode.Nodes.Add("VCW 245/4-5 E")
                    MySubSubTreeNode.Tag = "301"
                    MySubSubTreeNode = MySubTreeNode.Nodes.Add("VCW 245/4-5 P")
                    ' The P variant of VCW 245/4-5 gets its own key, 302, next to the E variant at
                    ' 301. Both share the /4-5 text, so the P and E suffix and the key are what
                    ' set them apart.
                    MySubSubTreeNode.Tag = "302"

                    ' Added with no banner comment of its own, right after the second turboTEC
                    ' plus heading. Its leaves continue the VCW run, which spans 300 to 343 under
                    ' this root.
                    MySubTreeNode = MyTreeNode.Nodes.Add("turboTEC")
                    MySubTreeNode.Tag = "0"
                    ' turboTEC VCW models take 310 to 313, one block of ten above the turboTEC
                    ' plus VCW models.
                    MySubSubTreeNode = MySubTreeNode.Nodes.Add("VCW 205/3-E E")
                    ' 310 begins turboTEC, ten above 300. The VCW series step by ten: 300, 310,
                    ' 320, 330, 340.
                    MySubSubTreeNode.Tag = "310"
                    MySubSubTreeNode = MySubTreeNode.Nodes.Add("VCW 255/3-E E")
                    MySubSubTreeNode.Tag = "311"
                    MySubSubTreeNode = MySubTreeNode.Nodes.Add("VCW 255/3-E P")
                    MySubSubTreeNode.Tag = "312"
                    MySubSubTreeNode = MySubTreeNode.Nodes.Add("VCW 195/3-C E")
                    ' VCW 195/3-C E at 313 ends turboTEC. 314 to 319 are unused, and the partner
                    ' key is 1313.
                    MySubSubTreeNode.Tag = "313"

                    '~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~'
                    '~ atmoTEC EXKLUSIV
                    '~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~'
                    MySubTreeNode = MyTreeNode.Nodes.Add("atmoTEC exclusiv")
                    ' Second "atmoTEC exclusiv" heading. Because MySubTreeNode now points here,
                    ' leaves 320 and 321 land under this heading, not under the VC heading with
                    ' keys 220 to 227.
                    MySubTreeNode.Tag = "0"
                    ' Second heading named "atmoTEC exclusiv" under this root. Its VCW models use
                    ' 320 and 321, while the first heading uses 220 to 227.
                    MySubSubTreeNode = MySubTreeNode.Nodes.Add("VCW 204/4-7 E")
                    ' 320, the next ten in the VCW run. Its partner is 1320.
                    MySubSubTreeNode.Tag = "320"
                    MySubSubTreeNode = MySubTreeNode.Nodes.Add("VCW 254/4-7 E")
                    MySubSubTreeNode.Tag = "321"

                    ' atmoTEC plus heading with two leaves. Its leaf texts carry no E suffix,
                    ' unlike most VCW texts above.
                    MySubTreeNode = MyTreeNode.Nodes.Add("atmoTEC plus")
                    MySubTreeNode.Tag = "0"
                    ' atmoTEC plus VCW models at 330 and 331.
                    MySubSubTreeNode = MySubTreeNode.Nodes.Add("VCW 194/4-5")
                    ' 330, ten above the atmoTEC exclusiv VCW keys. Its partner is 1330.
                    MySubSubTreeNode.Tag = "330"
                    MySubSubTreeNode = MySubTreeNode.Nodes.Add("VCW 244/4-5")
                    MySubSubTreeNode.Tag = "331"

                    ' Last heading under the 55/45 low-temperature root. The next Add on .Nodes
                    ' starts the 35/28 root, and from then on MyTreeNode no longer points here.
                    MySubTreeNode = MyTreeNode.Nodes.Add("atmoTEC")
                    MySubTreeNode.Tag = "0"
                    ' atmoTEC VCW models at 340 to 343. This is the highest low-temperature key at
                    ' 55/45. Its 35/28 copy is 1343.
                    MySubSubTreeNode = MySubTreeNode.Nodes.Add("VCW 204/3-E E")
                    ' 340 starts atmoTEC. Its partner is 1340.
                    MySubSubTreeNode.Tag = "340"
                    MySubSubTreeNode = MySubTreeNode.Nodes.Add("VCW 254/3-E E")
                    MySubSubTreeNode.Tag = "341"
                    MySubSubTreeNode = MySubTreeNode.Nodes.Add("VCW 194/3-C")
                    MySubSubTreeNode.Tag = "342"
                    MySubSubTreeNode = MySubTreeNode.Nodes.Add("VCW 244/3-C")
                    MySubSubTreeNode.Tag = "343"
                    '####################################################################################################################
                    ' 35 / 28
                    '####################################################################################################################

                    ' Kessel - Niedertemperatur '
                    MyTreeNode = .Nodes.Add("Niedertemperaturkessel 35/28")
                    ' Copy of the 55/45 block with the same headings, models and order. Each key
                    ' is the 55/45 key plus 1000. Adding, removing or reordering a model in one
                    ' block needs the matching change in the other to keep the pairs aligned.
                    MyTreeNode.Tag = "0"

                    '~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~'
                    '~ IroVIT
                    '~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~'
                    MySubTreeNode = MyTreeNode.Nodes.Add("iroVIT")
                    ' First heading of the 35/28 low-temperature root. MyTreeNode now refers to
                    ' that root, so every heading added from here up to the condensing root lands
                    ' under 35/28.
                    MySubTreeNode.Tag = "0"

                    ' Same leaf text as under the 55/45 root. Only the parent root and the key
                    ' separate the two entries.
                    MySubSubTreeNode = MySubTreeNode.Nodes.Add("VKO UNIT 179/5")
                    ' Key 1150 is the 55/45 key 150 plus 1000. The same offset holds for every
                    ' leaf in this root, e.g. 343 becomes 1343.
                    MySubSubTreeNode.Tag = "1150"
                    MySubSubTreeNode = MySubTreeNode.Nodes.Add("VKO UNIT 249/5")
                    ' 1151 = 151 + 1000, the second iroVIT size.
                    MySubSubTreeNode.Tag = "1151"
                    MySubSubTreeNode = MySubTreeNode.Nodes.Add("VKO UNIT 309/5")
                    MySubSubTreeNode.Tag = "1152"
                    MySubSubTreeNode = MySubTreeNode.Nodes.Add("VKO UNIT 379/5")
                    MySubSubTreeNode.Tag = "1153"
                    MySubSubTreeNode = MySubTreeNode.Nodes.Add("VKO UNIT 439/5")
                    MySubSubTreeNode.Tag = "1154"
                    MySubSubTreeNode = MySubTreeNode.Nodes.Add("VKO UNIT 509/5")
                    ' 1155 ends iroVIT at 35/28. As at 55/45, 1156 to 1159 are unused.
                    MySubSubTreeNode.Tag = "1155"

                    '~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~'
                    '~ atmoCRAFT
                    '~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~'
                    MySubTreeNode = MyTreeNode.Nodes.Add("atmoCRAFT")
                    ' atmoCRAFT heading under the 35/28 root, again in second place.
                    MySubTreeNode.Tag = "0"

                    MySubSubTreeNode = MySubTreeNode.Nodes.Add("VK 654")
                    ' 1160 = 160 + 1000, for VK 654.
                    MySubSubTreeNode.Tag = "1160"
                    MySubSubTreeNode = MySubTreeNode.Nodes.Add("VK 754")
                    MySubSubTreeNode.Tag = "1161"
                    MySubSubTreeNode = MySubTreeNode.Nodes.Add("VK 854")
                    MySubSubTreeNode.Tag = "1162"
                    MySubSubTreeNode = MySubTreeNode.Nodes.Add("VK 1054")
                    MySubSubTreeNode.Tag = "1163"
                    MySubSubTreeNode = MySubTreeNode.Nodes.Add("VK 1154")
                    MySubSubTreeNode.Tag = "1164"
                    MySubSubTreeNode = MySubTreeNode.Nodes.Add("VK 1304")
                    MySubSubTreeNode.Tag = "1165"
                    MySubSubTreeNode = MySubTreeNode.Nodes.Add("VK 1504")
                    MySubSubTreeNode.Tag = "1166"
                    MySubSubTreeNode = MySubTreeNode.Nodes.Add("VK 1854")
                    MySubSubTreeNode.Tag = "1167"
                    MySubSubTreeNode = MySubTreeNode.Nodes.Add("VKM 1304")
                    ' 1170 = 170 + 1000. The VKM run starts on its own ten here too, leaving 1168
                    ' and 1169 unused.
                    MySubSubTreeNode.Tag = "1170"
                    MySubSubTreeNode = MySubTreeNode.Nodes.Add("VKM 1504")
                    MySubSubTreeNode.Tag = "1171"
                    MySubSubTreeNode = MySubTreeNode.Nodes.Add("VKM 1704")
                    MySubSubTreeNode.Tag = "1172"
                    MySubSubTreeNode = MySubTreeNode.Nodes.Add("VKM 2104")
                    MySubSubTreeNode.Tag = "1173"
                    MySubSubTreeNode = MySubTreeNode.Nodes.Add("VKM 2304")
                    MySubSubTreeNode.Tag = "1174"
                    MySubSubTreeNode = MySubTreeNode.Nodes.Add("VKM 2604")
                    MySubSubTreeNode.Tag = "1175"
                    MySubSubTreeNode = MySubTreeNode.Nodes.Add("VKM 3004")
                    MySubSubTreeNode.Tag = "1176"
                    MySubSubTreeNode = MySubTreeNode.Nodes.Add("VKM 3304")
                    ' 1177 ends atmoCRAFT at 35/28, matching 177.
                    MySubSubTreeNode.Tag = "1177"

                    '~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~'
                    '~ atmoVIT
                    '~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~'
                    MySubTreeNode = MyTreeNode.Nodes.Add("atmoVIT")
                    ' atmoVIT heading under the 35/28 root, in the same third position as at
                    ' 55/45.
                    MySubTreeNode.Tag = "0"

                    MySubSubTreeNode = MySubTreeNode.Nodes.Add("VK 84-C")
                    ' 1180 = 180 + 1000, the first C model.
                    MySubSubTreeNode.Tag = "1180"
                    MySubSubTreeNode = MySubTreeNode.Nodes.Add("VK 164-C")
                    MySubSubTreeNode.Tag = "1181"
                    MySubSubTreeNode = MySubTreeNode.Nodes.Add("VK 224-C")
                    MySubSubTreeNode.Tag = "1182"
                    MySubSubTreeNode = MySubTreeNode.Nodes.Add("VK 324-C")
                    MySubSubTreeNode.Tag = "1183"
                    MySubSubTreeNode = MySubTreeNode.Nodes.Add("VK 404-C")
                    MySubSubTreeNode.Tag = "1184"
                    MySubSubTreeNode = MySubTreeNode.Nodes.Add("VK 464-C")
                    MySubSubTreeNode.Tag = "1185"
                    MySubSubTreeNode = MySubTreeNode.Nodes.Add("VK 564-C")
                    MySubSubTreeNode.Tag = "1186"
                    MySubSubTreeNode = MySubTreeNode.Nodes.Add("VK 314-E")
                    ' 1190 starts the E run, mirroring 190. 1187 to 1189 are unused.
                    MySubSubTreeNode.Tag = "1190"
                    MySubSubTreeNode = MySubTreeNode.Nodes.Add("VK 364-E")
                    MySubSubTreeNode.Tag = "1191"
                    MySubSubTreeNode = MySubTreeNode.Nodes.Add("VK 424-E")
                    MySubSubTreeNode.Tag = "1192"
                    MySubSubTreeNode = MySubTreeNode.Nodes.Add("VK 474-E")
                    MySubSubTreeNode.Tag = "1193"
                    MySubSubTreeNode = MySubTreeNode.Nodes.Add("VKS 114-E")
                    MySubSubTreeNode.Tag = "1194"
                    MySubSubTreeNode = MySubTreeNode.Nodes.Add("VKS 164-E")
                    MySubSubTreeNode.Tag = "1195"
                    MySubSubTreeNode = MySubTreeNode.Nodes.Add("VKS 214-E")
                    MySubSubTreeNode.Tag = "1196"
                    MySubSubTreeNode = MySubTreeNode.Nodes.Add("VKS 264-E")
                    ' 1197, the partner of 197, ends atmoVIT at 35/28.
                    MySubSubTreeNode.Tag = "1197"

                    '~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~'
                    '~ Gaskessel VKU
                    '~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~'
                    MySubTreeNode = MyTreeNode.Nodes.Add("VKU")
                    ' VKU heading under the 35/28 root.
                    MySubTreeNode.Tag = "0"

                    MySubSubTreeNode = MySubTreeNode.Nodes.Add("VKU 11-1XE")
                    ' 1200 = 200 + 1000.
                    MySubSubTreeNode.Tag = "1200"
                    MySubSubTreeNode = MySubTreeNode.Nodes.Add("VKU 16-1XE")
                    MySubSubTreeNode.Tag = "1201"
                    MySubSubTreeNode = MySubTreeNode.Nodes.Add("VKU 21-1XE")
                    ' 1202, the last VKU key at 35/28. 1203 to 1209 are unused.
                    MySubSubTreeNode.Tag = "1202"

                    '~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~'
                    '~ turboTEC
                    '~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~'
                    MySubTreeNode = MyTreeNode.Nodes.Add("turboTEC plus")
                    ' First of two "turboTEC plus" headings under the 35/28 root, mirroring the
                    ' two under the 55/45 root.
                    MySubTreeNode.Tag = "0"

                    MySubSubTreeNode = MySubTreeNode.Nodes.Add("VC 95/4-5 E")
                    ' 1210 = 210 + 1000, VC 95/4-5 E.
                    MySubSubTreeNode.Tag = "1210"
                    MySubSubTreeNode = MySubTreeNode.Nodes.Add("VC 195/4-5 E")
                    MySubSubTreeNode.Tag = "1211"
                    MySubSubTreeNode = MySubTreeNode.Nodes.Add("VC 245/4-5 E")
                    MySubSubTreeNode.Tag = "1212"

                    ' 1213 follows 1212 with no new ten, as 213 follows 212.
                    MySubSubTreeNode = MySubTreeNode.Nodes.Add("VC 105/3-E E")
                    MySubSubTreeNode.Tag = "1213"
                    MySubSubTreeNode = MySubTreeNode.Nodes.Add("VC 205/3-E E")
                    MySubSubTreeNode.Tag = "1214"
                    MySubSubTreeNode = MySubTreeNode.Nodes.Add("VC 255/3-E E")
                    MySubSubTreeNode.Tag = "1215"
                    MySubSubTreeNode = MySubTreeNode.Nodes.Add("VC 195/3-C E")
                    ' 1216 ends this heading. 1217 to 1219 are unused.
                    MySubSubTreeNode.Tag = "1216"

                    '~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~'
                    '~ atmoTEC
                    '~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~'
                    MySubTreeNode = MyTreeNode.Nodes.Add("atmoTEC exclusiv")
                    ' The displayed text matches the first 55/45 "atmoTEC exclusiv" heading. Its
                    ' leaves 1220 to 1227 mirror 220 to 227.
                    MySubTreeNode.Tag = "0"
                    MySubSubTreeNode = MySubTreeNode.Nodes.Add("VC 104/4-7 E")
                    ' 1220 = 220 + 1000.
                    MySubSubTreeNode.Tag = "1220"
                    MySubSubTreeNode = MySubTreeNode.Nodes.Add("VC 204/4-7 E")
                    MySubSubTreeNode.Tag = "1221"
                    MySubSubTreeNode = MySubTreeNode.Nodes.Add("VC 254/4-7 E")
                    MySubSubTreeNode.Tag = "1222"

                    ' Same text as the entry keyed 1211 under the turboTEC plus heading above, but
                    ' keyed 1223 here, matching 223 in the 55/45 block.
                    MySubSubTreeNode = MySubTreeNode.Nodes.Add("VC 195/4-5 E")
                    MySubSubTreeNode.Tag = "1223"
                    MySubSubTreeNode = MySubTreeNode.Nodes.Add("VC 104/3-E E")
                    ' 1224 starts the /3-E models, as 224 does.
                    MySubSubTreeNode.Tag = "1224"
                    MySubSubTreeNode = MySubTreeNode.Nodes.Add("VC 204/3-E E")
                    MySubSubTreeNode.Tag = "1225"
                    MySubSubTreeNode = MySubTreeNode.Nodes.Add("VC 254/3-E E")
                    MySubSubTreeNode.Tag = "1226"
                    MySubSubTreeNode = MySubTreeNode.Nodes.Add("VC 194/3-C E")
                    ' 1227, the partner of 227. Like 228 and 229, 1228 and 1229 are unused.
                    MySubSubTreeNode.Tag = "1227"

                    '~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~'
                    '~ atmoTEC COMPACT
                    '~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~'
                    MySubTreeNode = MyTreeNode.Nodes.Add("atmoCOMPACT")
                    ' atmoCOMPACT heading under the 35/28 root, with its single leaf.
                    MySubTreeNode.Tag = "0"
                    MySubSubTreeNode = MySubTreeNode.Nodes.Add("VSC 194-C 150 E")
                    ' 1270 = 270 + 1000, the only leaf under this heading.
                    MySubSubTreeNode.Tag = "1270"

                    '~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~'
                    '~ VCW-B
                    '~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~'
                    MySubTreeNode = MyTreeNode.Nodes.Add("turboTEC plus")
                    ' Second "turboTEC plus" heading at 35/28. After this reassignment, the VCW
                    ' leaves 1300 to 1302 go here.
                    MySubTreeNode.Tag = "0"
                    MySubSubTreeNode = MySubTreeNode.Nodes.Add("VCW 195/4-5 E")
                    ' 1300 = 300 + 1000.
                    MySubSubTreeNode.Tag = "1300"
                    MySubSubTreeNode = MySubTreeNode.Nodes.Add("VCW 245/4-5 E")
                    MySubSubTreeNode.Tag = "1301"
                    MySubSubTreeNode = MySubTreeNode.Nodes.Add("VCW 245/4-5 P")
                    MySubSubTreeNode.Tag = "1302"

                    ' turboTEC heading, holding 1310 to 1313.
                    MySubTreeNode = MyTreeNode.Nodes.Add("turboTEC")
                    MySubTreeNode.Tag = "0"
                    MySubSubTreeNode = MySubTreeNode.Nodes.Add("VCW 205/3-E E")
                    ' 1310 = 310 + 1000.
                    MySubSubTreeNode.Tag = "1310"
                    MySubSubTreeNode = MySubTreeNode.Nodes.Add("VCW 255/3-E E")
                    MySubSubTreeNode.Tag = "1311"
                    MySubSubTreeNode = MySubTreeNode.Nodes.Add("VCW 255/3-E P")
                    MySubSubTreeNode.Tag = "1312"
                    MySubSubTreeNode = MySubTreeNode.Nodes.Add("VCW 195/3-C E")
                    ' 1313 ends turboTEC at 35/28.
                    MySubSubTreeNode.Tag = "1313"

                    '~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~'
                    '~ atmoTEC EXKLUSIV
                    '~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~'
                    MySubTreeNode = MyTreeNode.Nodes.Add("atmoTEC exclusiv")
                    ' Second "atmoTEC exclusiv" heading at 35/28, for the VCW leaves 1320 and
                    ' 1321.
                    MySubTreeNode.Tag = "0"
                    MySubSubTreeNode = MySubTreeNode.Nodes.Add("VCW 204/4-7 E")
                    ' 1320 = 320 + 1000.
                    MySubSubTreeNode.Tag = "1320"
                    MySubSubTreeNode = MySubTreeNode.Nodes.Add("VCW 254/4-7 E")
                    MySubSubTreeNode.Tag = "1321"

                    ' atmoTEC plus heading under the 35/28 root.
                    MySubTreeNode = MyTreeNode.Nodes.Add("atmoTEC plus")
                    MySubTreeNode.Tag = "0"
                    MySubSubTreeNode = MySubTreeNode.Nodes.Add("VCW 194/4-5")
                    ' 1330 = 330 + 1000.
                    MySubSubTreeNode.Tag = "1330"
                    MySubSubTreeNode = MySubTreeNode.Nodes.Add("VCW 244/4-5")
                    MySubSubTreeNode.Tag = "1331"

                    ' Last heading of the 35/28 low-temperature root. It is added before
                    ' MyTreeNode is moved on to the condensing root.
                    MySubTreeNode = MyTreeNode.Nodes.Add("atmoTEC")
                    MySubTreeNode.Tag = "0"
                    MySubSubTreeNode = MySubTreeNode.Nodes.Add("VCW 204/3-E E")
                    ' 1340 = 340 + 1000.
                    MySubSubTreeNode.Tag = "1340"
                    MySubSubTreeNode = MySubTreeNode.Nodes.Add("VCW 254/3-E E")
                    MySubSubTreeNode.Tag = "1341"
                    MySubSubTreeNode = MySubTreeNode.Nodes.Add("VCW 194/3-C")
                    MySubSubTreeNode.Tag = "1342"
                    MySubSubTreeNode = MySubTreeNode.Nodes.Add("VCW 244/3-C")
                    ' 1343 is the highest key of the low-temperature roots. The condensing keys
                    ' that follow fit into the gaps of the 101 to 1361 span without reusing any
                    ' key used above.
                    MySubSubTreeNode.Tag = "1343"
                    '####################################################################################################################
                    ' Brennwert
                    '####################################################################################################################
                    ' Kessel - Brennwert '
                    MyTreeNode = .Nodes.Add("Brennwertkessel 55/45")
                    ' Root heading for condensing boilers at 55/45. Its keys (101 to 145, then 230
                    ' to 361) interleave with the low-temperature keys, so the key range does not
                    ' show which root a model sits under.
                    MyTreeNode.Tag = "0"

                    '~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~'
                    '~ EcoVIT
                    '~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~'
                    MySubTreeNode = MyTreeNode.Nodes.Add("ecoVIT")
                    ' First heading of the 55/45 condensing root. MyTreeNode was reassigned just
                    ' above, so it no longer points at the 35/28 low-temperature root.
                    MySubTreeNode.Tag = "0"

                    MySubSubTreeNode = MySubTreeNode.Nodes.Add("VKK 226")
                    ' ecoVIT keys 101 to 105 for the plain models and 106 to 110 for the /4
                    ' models, in the same size order.
                    MySubSubTreeNode.Tag = "101"
                    ' 102, the second ecoVIT size. Its partner is 1102.
                    MySubSubTreeNode = MySubTreeNode.Nodes.Add("VKK 266")
                    MySubSubTreeNode.Tag = "102"
                    MySubSubTreeNode = MySubTreeNode.Nodes.Add("VKK 366")
                    MySubSubTreeNode.Tag = "103"
                    MySubSubTreeNode = MySubTreeNode.Nodes.Add("VKK 476")
                    MySubSubTreeNode.Tag = "104"
                    MySubSubTreeNode = MySubTreeNode.Nodes.Add("VKK 656")
                    MySubSubTreeNode.Tag = "105"
                    MySubSubTreeNode = MySubTreeNode.Nodes.Add("VKK 226/4")
                    ' The /4 models start at 106. Each /4 key is its plain counterpart plus 5: VKK
                    ' 226 is 101 and VKK 226/4 is 106, and VKK 656 is 105 and VKK 656/4 is 110.
                    MySubSubTreeNode.Tag = "106"
                    MySubSubTreeNode = MySubTreeNode.Nodes.Add("VKK 266/4")
                    MySubSubTreeNode.Tag = "107"
                    MySubSubTreeNode = MySubTreeNode.Nodes.Add("VKK 366/4")
                    MySubSubTreeNode.Tag = "108"
                    MySubSubTreeNode = MySubTreeNode.Nodes.Add("VKK 476/4")
                    MySubSubTreeNode.Tag = "109"
                    MySubSubTreeNode = MySubTreeNode.Nodes.Add("VKK 656/4")
                    ' 110 ends ecoVIT. 111 to 119 are unused, and ecoCRAFT starts at 120.
                    MySubSubTreeNode.Tag = "110"

                    '~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~'
                    '~ ecoCRAFT
                    '~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~'
                    MySubTreeNode = MyTreeNode.Nodes.Add("ecoCRAFT")
                    ' ecoCRAFT heading, the second series of the 55/45 condensing root.
                    MySubTreeNode.Tag = "0"

                    MySubSubTreeNode = MySubTreeNode.Nodes.Add("VKK 806")
                    ' ecoCRAFT keys 120 to 125 for the plain models and 126 to 131 for the /3
                    ' models, again in the same size order.
                    MySubSubTreeNode.Tag = "120"
                    ' 121. The six plain models take 120 to 125.
                    MySubSubTreeNode = MySubTreeNode.Nodes.Add("VKK 1206")
                    MySubSubTreeNode.Tag = "121"
                    MySubSubTreeNode = MySubTreeNode.Nodes.Add("VKK 1606")
                    MySubSubTreeNode.Tag = "122"
                    MySubSubTreeNode = MySubTreeNode.Nodes.Add("VKK 2006")
                    MySubSubTreeNode.Tag = "123"
                    MySubSubTreeNode = MySubTreeNode.Nodes.Add("VKK 2406")
                    MySubSubTreeNode.Tag = "124"
                    MySubSubTreeNode = MySubTreeNode.Nodes.Add("VKK 2806")
                    MySubSubTreeNode.Tag = "125"
                    MySubSubTreeNode = MySubTreeNode.Nodes.Add("VKK 806/3")
                    ' The /3 models start at 126. Each is the plain key plus 6: VKK 806 is 120 and
                    ' VKK 806/3 is 126, and VKK 2806 is 125 and VKK 2806/3 is 131.
                    MySubSubTreeNode.Tag = "126"
                    MySubSubTreeNode = MySubTreeNode.Nodes.Add("VKK 1206/3")
                    MySubSubTreeNode.Tag = "127"
                    MySubSubTreeNode = MySubTreeNode.Nodes.Add("VKK 1606/3")
                    MySubSubTreeNode.Tag = "128"
                    MySubSubTreeNode = MySubTreeNode.Nodes.Add("VKK 2006/3")
                    MySubSubTreeNode.Tag = "129"
                    MySubSubTreeNode = MySubTreeNode.Nodes.Add("VKK 2406/3")
                    MySubSubTreeNode.Tag = "130"
                    MySubSubTreeNode = MySubTreeNode.Nodes.Add("VKK 2806/3")
                    ' 131 ends ecoCRAFT. 132 to 139 are unused.
                    MySubSubTreeNode.Tag = "131"

                    '~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~'
                    '~ icoVIT
                    '~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~'
                    MySubTreeNode = MyTreeNode.Nodes.Add("icoVIT exclusiv")
                    ' The heading shows "icoVIT exclusiv" and holds six leaves, 140 to 145.
                    MySubTreeNode.Tag = "0"

                    MySubSubTreeNode = MySubTreeNode.Nodes.Add("VKO 246/2-5 15 kW")
                    ' Three VKO 246/2-5 entries differ only by the power in the text. Each needs
                    ' its own key (140 to 142), as do the three VKO 246 entries (143 to 145).
                    MySubSubTreeNode.Tag = "140"
                    MySubSubTreeNode = MySubTreeNode.Nodes.Add("VKO 246/2-5 19 kW")
                    MySubSubTreeNode.Tag = "141"
                    MySubSubTreeNode = MySubTreeNode.Nodes.Add("VKO 246/2-5 24 kW")
                    MySubSubTreeNode.Tag = "142"
                    MySubSubTreeNode = MySubTreeNode.Nodes.Add("VKO 246 15 kW")
                    ' The VKO 246 entries start at 143. Each is the /2-5 key plus 3 for the same
                    ' power: the 15 kW pair is 140 and 143, and the 24 kW pair is 142 and 145.
                    MySubSubTreeNode.Tag = "143"
                    MySubSubTreeNode = MySubTreeNode.Nodes.Add("VKO 246 19 kW")
                    MySubSubTreeNode.Tag = "144"
                    MySubSubTreeNode = MySubTreeNode.Nodes.Add("VKO 246 24 kW")
                    ' 145 is the highest condensing key below 230. 146 to 229 hold no condensing
                    ' model, and 150 to 227 belong to the low-temperature roots.
                    MySubSubTreeNode.Tag = "145"


                    '~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~'
                    '~ ecoTEC
                    '~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~'

                    MySubTreeNode = MyTreeNode.Nodes.Add("ecoTEC exclusiv")
                    ' ecoTEC exclusiv heading, with six VC leaves.
                    MySubTreeNode.Tag = "0"
                    ' ecoTEC exclusiv keys 230 to 235. They sit between the low-temperature keys
                    ' 227 and 270.
                    MySubSubTreeNode = MySubTreeNode.Nodes.Add("VC 146/4-7")
                    ' 230, whose partner in the 35/28 condensing root is 1230.
                    MySubSubTreeNode.Tag = "230"
                    MySubSubTreeNode = MySubTreeNode.Nodes.Add("VC 206/4-7")
                    MySubSubTreeNode.Tag = "231"
                    MySubSubTreeNode = MySubTreeNode.Nodes.Add("VC 276/4-7")
                    MySubSubTreeNode.Tag = "232"
                    MySubSubTreeNode = MySubTreeNode.Nodes.Add("VC 356/4-7")
                    MySubSubTreeNode.Tag = "233"
                    MySubSubTreeNode = MySubTreeNode.Nodes.Add("VC 466/4-7")
                    MySubSubTreeNode.Tag = "234"
                    MySubSubTreeNode = MySubTreeNode.Nodes.Add("VC 656/4-7")
                    ' 235 ends ecoTEC exclusiv. 236 to 239 are unused.
                    MySubSubTreeNode.Tag = "235"

                    MySubTreeNode = MyTreeNode.Nodes.Add("ecoTEC")
                    ' First "ecoTEC" heading, holding the VC models 240 to 248. A second heading
                    ' with the same text comes later, for the VCW models.
                    MySubTreeNode.Tag = "0"
                    ' ecoTEC keys 240 to 248. The last entry, 248, is listed after the /2-C
                    ' models, so key order and size order differ here.
                    MySubSubTreeNode = MySubTreeNode.Nodes.Add("VC 136-E")
                    ' 240 starts ecoTEC. Its partner is 1240.
                    MySubSubTreeNode.Tag = "240"
                    MySubSubTreeNode = MySubTreeNode.Nodes.Add("VC 206-E")
                    MySubSubTreeNode.Tag = "241"
                    MySubSubTreeNode = MySubTreeNode.Nodes.Add("VC 276-E")
                    MySubSubTreeNode.Tag = "242"
                    MySubSubTreeNode = MySubTreeNode.Nodes.Add("VC 356-E")
                    MySubSubTreeNode.Tag = "243"
                    MySubSubTreeNode = MySubTreeNode.Nodes.Add("VC 466-E")
                    MySubSubTreeNode.Tag = "244"
                    MySubSubTreeNode = MySubTreeNode.Nodes.Add("VC 126/2-C")
                    ' VC 126/2-C at 245 follows the -E models directly, with no new ten.
                    MySubSubTreeNode.Tag = "245"
                    MySubSubTreeNode = MySubTreeNode.Nodes.Add("VC 196/2-C")
                    MySubSubTreeNode.Tag = "246"
                    MySubSubTreeNode = MySubTreeNode.Nodes.Add("VC 246/2-C")
                    MySubSubTreeNode.Tag = "247"
                    MySubSubTreeNode = MySubTreeNode.Nodes.Add("VC 656-E")
                    ' The partner key is 1248, also listed after the /2-C models in the copy.
                    MySubSubTreeNode.Tag = "248"

                    '~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~'
                    '~ ecoTEC plus
                    '~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~'
                    MySubTreeNode = MyTreeNode.Nodes.Add("ecoTEC plus")
                    ' First "ecoTEC plus" heading, holding the VC models. The second holds VCI
                    ' models.
                    MySubTreeNode.Tag = "0"
                    MySubSubTreeNode = MySubTreeNode.Nodes.Add("VC 126/3-5")
                    ' ecoTEC plus keys 260 to 263.
                    MySubSubTreeNode.Tag = "260"
                    MySubSubTreeNode = MySubTreeNode.Nodes.Add("VC 196/3-5")
                    ' 261, the second ecoTEC plus size.
                    MySubSubTreeNode.Tag = "261"
                    MySubSubTreeNode = MySubTreeNode.Nodes.Add("VC 246/3-5")
                    MySubSubTreeNode.Tag = "262"
                    MySubSubTreeNode = MySubTreeNode.Nodes.Add("VC 306/3-5")
                    ' 263 ends this heading. 264 to 269 are unused, and 270 is the low-temperature
                    ' atmoCOMPACT leaf.
                    MySubSubTreeNode.Tag = "263"

                    '~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~'
                    '~ ecoCOMPACT
                    '~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~'
                    MySubTreeNode = MyTreeNode.Nodes.Add("ecoCOMPACT")
                    ' ecoCOMPACT heading, with two runs of three.
                    MySubTreeNode.Tag = "0"
                    ' ecoCOMPACT keys 280 to 282 for /2-C and 283 to 285 for /3-5, in matching
                    ' storage sizes.
                    MySubSubTreeNode = MySubTreeNode.Nodes.Add("VSC 126/2-C 140")
                    ' 280. Its partner in the 35/28 copy is 1280.
                    MySubSubTreeNode.Tag = "280"
                    MySubSubTreeNode = MySubTreeNode.Nodes.Add("VSC 196/2-C 150")
                    MySubSubTreeNode.Tag = "281"
                    MySubSubTreeNode = MySubTreeNode.Nodes.Add("VSC 246/2-C 210")
                    MySubSubTreeNode.Tag = "282"
                    MySubSubTreeNode = MySubTreeNode.Nodes.Add("VSC 126/3-5 140")
                    ' The /3-5 run starts at 283. Each key is the /2-C key plus 3 for the same
                    ' storage size: the 140 models are 280 and 283, and the 210 models are 282 and
                    ' 285.
                    MySubSubTreeNode.Tag = "283"
                    MySubSubTreeNode = MySubTreeNode.Nodes.Add("VSC 196/3-5 150")
                    MySubSubTreeNode.Tag = "284"
                    MySubSubTreeNode = MySubTreeNode.Nodes.Add("VSC 246/3-5 210")
                    ' 285 ends ecoCOMPACT. 286 to 289 are unused.
                    MySubSubTreeNode.Tag = "285"

                    '~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~'
                    '~ auroCOMPACT
                    '~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~'
                    MySubTreeNode = MyTreeNode.Nodes.Add("auroCOMPACT")
                    ' auroCOMPACT heading, with four leaves.
                    MySubTreeNode.Tag = "0"
                    ' auroCOMPACT keys 290 to 293.
                    MySubSubTreeNode = MySubTreeNode.Nodes.Add("VSC S 126/2-C 180H")
                    ' 290, VSC S 126/2-C 180H. Its partner is 1290.
                    MySubSubTreeNode.Tag = "290"
                    MySubSubTreeNode = MySubTreeNode.Nodes.Add("VSC S 196/2-C 200H")
                    MySubSubTreeNode.Tag = "291"
                    MySubSubTreeNode = MySubTreeNode.Nodes.Add("VSC S 126/3-5 180")
                    ' The /3-5 models at 292 and 293 are the /2-C keys 290 and 291 plus 2, for the
                    ' 126 and 196 sizes.
                    MySubSubTreeNode.Tag = "292"
                    MySubSubTreeNode = MySubTreeNode.Nodes.Add("VSC S 196/3-5 200")
                    MySubSubTreeNode.Tag = "293"


                    '~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~'
                    '~ VCW-B
                    '~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~'

                    MySubTreeNode = MyTreeNode.Nodes.Add("ecoTEC")
                    ' MySubTreeNode now points at this second heading, so the VCW leaves below do
                    ' not join the VC leaves 240 to 248 under the first.
                    MySubTreeNode.Tag = "0"
                    ' Second "ecoTEC" heading under this root, holding the VCW models 350 to 353.
                    ' The VC models 240 to 248 are under the first.
                    MySubSubTreeNode = MySubTreeNode.Nodes.Add("VCW 196/2-C")
                    ' 350 lies above the low-temperature VCW keys, which end at 343. Its partner
                    ' is 1350.
                    MySubSubTreeNode.Tag = "350"
                    MySubSubTreeNode = MySubTreeNode.Nodes.Add("VCW 246/2-C")
                    MySubSubTreeNode.Tag = "351"
                    MySubSubTreeNode = MySubTreeNode.Nodes.Add("VCW 196/3-5")
                    MySubSubTreeNode.Tag = "352"
                    MySubSubTreeNode = MySubTreeNode.Nodes.Add("VCW 246/3-5")
                    MySubSubTreeNode.Tag = "353"

                    MySubTreeNode = MyTreeNode.Nodes.Add("ecoTEC plus")
                    ' After this reassignment, the VCI leaves go under this heading, apart from
                    ' the VC leaves 260 to 263.
                    MySubTreeNode.Tag = "0"
                    ' Second "ecoTEC plus" heading. It holds the VCI models 360 and 361, apart
                    ' from the VC models 260 to 263.
                    MySubSubTreeNode = MySubTreeNode.Nodes.Add("VCI 196/3-5")
                    ' 360, whose partner is 1360.
                    MySubSubTreeNode.Tag = "360"
                    MySubSubTreeNode = MySubTreeNode.Nodes.Add("VCI 246/3-5")
                    ' 361 is the highest key of the 55/45 condensing root.
                    MySubSubTreeNode.Tag = "361"

                    '####################################################################################################################
                    ' 35 / 28
                    '####################################################################################################################

                    ' Kessel - Brennwert '
                    MyTreeNode = .Nodes.Add("Brennwertkessel 35/28")
                    ' 35/28 copy of the condensing block. Each key is the 55/45 key plus 1000,
                    ' e.g. VKK 226 moves from 101 to 1101. The two blocks must keep the same
                    ' models in the same order.
                    MyTreeNode.Tag = "0"

                    '~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~'
                    '~ EcoVIT
                    '~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~'
                    MySubTreeNode = MyTreeNode.Nodes.Add("ecoVIT")
                    ' First heading of the 35/28 condensing root. MyTreeNode now points at that
                    ' root.
                    MySubTreeNode.Tag = "0"

                    MySubSubTreeNode = MySubTreeNode.Nodes.Add("VKK 226")
                    MySubSubTreeNode.Tag = "1101"
                    MySubSubTreeNode = MySubTreeNode.Nodes.Add("VKK 266")
                    MySubSubTreeNode.Tag = "1102"
                    MySubSubTreeNode = MySubTreeNode.Nodes.Add("VKK 366")
                    MySubSubTreeNode.Tag = "1103"
                    MySubSubTreeNode = MySubTreeNode.Nodes.Add("VKK 476")
                    MySubSubTreeNode.Tag = "1104"
                    MySubSubTreeNode = MySubTreeNode.Nodes.Add("VKK 656")
                    MySubSubTreeNode.Tag = "1105"
                    MySubSubTreeNode = MySubTreeNode.Nodes.Add("VKK 226/4")
                    ' 1106 = 106 + 1000, the first /4 model.
                    MySubSubTreeNode.Tag = "1106"
                    MySubSubTreeNode = MySubTreeNode.Nodes.Add("VKK 266/4")
                    MySubSubTreeNode.Tag = "1107"
                    MySubSubTreeNode = MySubTreeNode.Nodes.Add("VKK 366/4")
                    MySubSubTreeNode.Tag = "1108"
                    MySubSubTreeNode = MySubTreeNode.Nodes.Add("VKK 476/4")
                    MySubSubTreeNode.Tag = "1109"
                    MySubSubTreeNode = MySubTreeNode.Nodes.Add("VKK 656/4")
                    MySubSubTreeNode.Tag = "1110"

                    '~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~'
                    '~ ecoCRAFT
                    '~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~'
                    MySubTreeNode = MyTreeNode.Nodes.Add("ecoCRAFT")
                    ' ecoCRAFT heading under the 35/28 condensing root.
                    MySubTreeNode.Tag = "0"

                    MySubSubTreeNode = MySubTreeNode.Nodes.Add("VKK 806")
                    ' 1120 = 120 + 1000.
                    MySubSubTreeNode.Tag = "1120"
                    MySubSubTreeNode = MySubTreeNode.Nodes.Add("VKK 1206")
                    MySubSubTreeNode.Tag = "1121"
                    MySubSubTreeNode = MySubTreeNode.Nodes.Add("VKK 1606")
                    MySubSubTreeNode.Tag = "1122"
                    MySubSubTreeNode = MySubTreeNode.Nodes.Add("VKK 2006")
                    MySubSubTreeNode.Tag = "1123"
                    MySubSubTreeNode = MySubTreeNode.Nodes.Add("VKK 2406")
                    MySubSubTreeNode.Tag = "1124"
                    MySubSubTreeNode = MySubTreeNode.Nodes.Add("VKK 2806")
                    MySubSubTreeNode.Tag = "1125"
                    MySubSubTreeNode = MySubTreeNode.Nodes.Add("VKK 806/3")
                    ' 1126, the first /3 model, is 126 + 1000.
                    MySubSubTreeNode.Tag = "1126"
                    MySubSubTreeNode = MySubTreeNode.Nodes.Add("VKK 1206/3")
                    MySubSubTreeNode.Tag = "1127"
                    MySubSubTreeNode = MySubTreeNode.Nodes.Add("VKK 1606/3")
                    MySubSubTreeNode.Tag = "1128"
                    MySubSubTreeNode = MySubTreeNode.Nodes.Add("VKK 2006/3")
                    MySubSubTreeNode.Tag = "1129"
                    MySubSubTreeNode = MySubTreeNode.Nodes.Add("VKK 2406/3")
                    MySubSubTreeNode.Tag = "1130"
                    MySubSubTreeNode = MySubTreeNode.Nodes.Add("VKK 2806/3")
                    MySubSubTreeNode.Tag = "1131"

                    '~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~'
                    '~ icoVIT
                    '~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~'
                    MySubTreeNode = MyTreeNode.Nodes.Add("icoVIT exclusiv")
                    ' icoVIT exclusiv heading at 35/28.
                    MySubTreeNode.Tag = "0"

                    MySubSubTreeNode = MySubTreeNode.Nodes.Add("VKO 246/2-5 15 kW")
                    ' 1140 = 140 + 1000.
                    MySubSubTreeNode.Tag = "1140"
                    MySubSubTreeNode = MySubTreeNode.Nodes.Add("VKO 246/2-5 19 kW")
                    MySubSubTreeNode.Tag = "1141"
                    MySubSubTreeNode = MySubTreeNode.Nodes.Add("VKO 246/2-5 24 kW")
                    MySubSubTreeNode.Tag = "1142"
                    MySubSubTreeNode = MySubTreeNode.Nodes.Add("VKO 246 15 kW")
                    ' 1143, the first VKO 246 entry, is 143 + 1000.
                    MySubSubTreeNode.Tag = "1143"
                    MySubSubTreeNode = MySubTreeNode.Nodes.Add("VKO 246 19 kW")
                    MySubSubTreeNode.Tag = "1144"
                    MySubSubTreeNode = MySubTreeNode.Nodes.Add("VKO 246 24 kW")
                    MySubSubTreeNode.Tag = "1145"

                    '~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~'
                    '~ ecoTEC
                    '~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~'

                    MySubTreeNode = MyTreeNode.Nodes.Add("ecoTEC exclusiv")
                    ' ecoTEC exclusiv heading at 35/28.
                    MySubTreeNode.Tag = "0"
                    MySubSubTreeNode = MySubTreeNode.Nodes.Add("VC 146/4-7")
                    ' 1230 = 230 + 1000.
                    MySubSubTreeNode.Tag = "1230"
                    MySubSubTreeNode = MySubTreeNode.Nodes.Add("VC 206/4-7")
                    MySubSubTreeNode.Tag = "1231"
                    MySubSubTreeNode = MySubTreeNode.Nodes.Add("VC 276/4-7")
                    MySubSubTreeNode.Tag = "1232"
                    MySubSubTreeNode = MySubTreeNode.Nodes.Add("VC 356/4-7")
                    MySubSubTreeNode.Tag = "1233"
                    MySubSubTreeNode = MySubTreeNode.Nodes.Add("VC 466/4-7")
                    MySubSubTreeNode.Tag = "1234"
                    MySubSubTreeNode = MySubTreeNode.Nodes.Add("VC 656/4-7")
                    MySubSubTreeNode.Tag = "1235"

                    MySubTreeNode = MyTreeNode.Nodes.Add("ecoTEC")
                    ' First "ecoTEC" heading under the 35/28 condensing root.
                    MySubTreeNode.Tag = "0"
                    MySubSubTreeNode = MySubTreeNode.Nodes.Add("VC 136-E")
                    ' 1240 = 240 + 1000.
                    MySubSubTreeNode.Tag = "1240"
                    MySubSubTreeNode = MySubTreeNode.Nodes.Add("VC 206-E")
                    MySubSubTreeNode.Tag = "1241"
                    MySubSubTreeNode = MySubTreeNode.Nodes.Add("VC 276-E")
                    MySubSubTreeNode.Tag = "1242"
                    MySubSubTreeNode = MySubTreeNode.Nodes.Add("VC 356-E")
                    MySubSubTreeNode.Tag = "1243"
                    MySubSubTreeNode = MySubTreeNode.Nodes.Add("VC 466-E")
                    MySubSubTreeNode.Tag = "1244"
                    MySubSubTreeNode = MySubTreeNode.Nodes.Add("VC 126/2-C")
                    MySubSubTreeNode.Tag = "1245"
                    MySubSubTreeNode = MySubTreeNode.Nodes.Add("VC 196/2-C")
                    MySubSubTreeNode.Tag = "1246"
                    MySubSubTreeNode = MySubTreeNode.Nodes.Add("VC 246/2-C")
                    MySubSubTreeNode.Tag = "1247"
                    MySubSubTreeNode = MySubTreeNode.Nodes.Add("VC 656-E")
                    ' 1248, the partner of 248. It is listed after the /2-C models, as at 55/45.
                    MySubSubTreeNode.Tag = "1248"

                    '~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~'
                    '~ ecoTEC plus
                    '~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~'
                    MySubTreeNode = MyTreeNode.Nodes.Add("ecoTEC plus")
                    ' First "ecoTEC plus" heading at 35/28.
                    MySubTreeNode.Tag = "0"
                    MySubSubTreeNode = MySubTreeNode.Nodes.Add("VC 126/3-5")
                    ' 1260 = 260 + 1000.
                    MySubSubTreeNode.Tag = "1260"
                    MySubSubTreeNode = MySubTreeNode.Nodes.Add("VC 196/3-5")
                    MySubSubTreeNode.Tag = "1261"
                    MySubSubTreeNode = MySubTreeNode.Nodes.Add("VC 246/3-5")
                    MySubSubTreeNode.Tag = "1262"
                    MySubSubTreeNode = MySubTreeNode.Nodes.Add("VC 306/3-5")
                    MySubSubTreeNode.Tag = "1263"

                    '~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~'
                    '~ ecoCOMPACT
                    '~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~'
                    MySubTreeNode = MyTreeNode.Nodes.Add("ecoCOMPACT")
                    ' ecoCOMPACT heading at 35/28.
                    MySubTreeNode.Tag = "0"
                    MySubSubTreeNode = MySubTreeNode.Nodes.Add("VSC 126/2-C 140")
                    ' 1280 = 280 + 1000.
                    MySubSubTreeNode.Tag = "1280"
                    MySubSubTreeNode = MySubTreeNode.Nodes.Add("VSC 196/2-C 150")
                    MySubSubTreeNode.Tag = "1281"
                    MySubSubTreeNode = MySubTreeNode.Nodes.Add("VSC 246/2-C 210")
                    MySubSubTreeNode.Tag = "1282"
                    MySubSubTreeNode = MySubTreeNode.Nodes.Add("VSC 126/3-5 140")
                    MySubSubTreeNode.Tag = "1283"
                    MySubSubTreeNode = MySubTreeNode.Nodes.Add("VSC 196/3-5 150")
                    MySubSubTreeNode.Tag = "1284"
                    MySubSubTreeNode = MySubTreeNode.Nodes.Add("VSC 246/3-5 210")
                    MySubSubTreeNode.Tag = "1285"

                    '~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~'
                    '~ auroCOMPACT
                    '~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~'
                    MySubTreeNode = MyTreeNode.Nodes.Add("auroCOMPACT")
                    ' auroCOMPACT heading at 35/28.
                    MySubTreeNode.Tag = "0"
                    MySubSubTreeNode = MySubTreeNode.Nodes.Add("VSC S 126/2-C 180H")
                    ' 1290 = 290 + 1000.
                    MySubSubTreeNode.Tag = "1290"
                    MySubSubTreeNode = MySubTreeNode.Nodes.Add("VSC S 196/2-C 200H")
                    MySubSubTreeNode.Tag = "1291"
                    MySubSubTreeNode = MySubTreeNode.Nodes.Add("VSC S 126/3-5 180")
                    MySubSubTreeNode.Tag = "1292"
                    MySubSubTreeNode = MySubTreeNode.Nodes.Add("VSC S 196/3-5 200")
                    MySubSubTreeNode.Tag = "1293"


                    '~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~'
                    '~ VCW-B
                    '~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~'

                    MySubTreeNode = MyTreeNode.Nodes.Add("ecoTEC")
                    ' Second "ecoTEC" heading at 35/28, for the VCW leaves.
                    MySubTreeNode.Tag = "0"
                    MySubSubTreeNode = MySubTreeNode.Nodes.Add("VCW 196/2-C")
                    ' 1350 = 350 + 1000.
                    MySubSubTreeNode.Tag = "1350"
                    MySubSubTreeNode = MySubTreeNode.Nodes.Add("VCW 246/2-C")
                    MySubSubTreeNode.Tag = "1351"
                    MySubSubTreeNode = MySubTreeNode.Nodes.Add("VCW 196/3-5")
                    MySubSubTreeNode.Tag = "1352"
                    MySubSubTreeNode = MySubTreeNode.Nodes.Add("VCW 246/3-5")
                    MySubSubTreeNode.Tag = "1353"

                    MySubTreeNode = MyTreeNode.Nodes.Add("ecoTEC plus")
                    ' Second "ecoTEC plus" heading at 35/28, for the VCI leaves.
                    MySubTreeNode.Tag = "0"
                    MySubSubTreeNode = MySubTreeNode.Nodes.Add("VCI 196/3-5")
                    ' 1360 = 360 + 1000.
                    MySubSubTreeNode.Tag = "1360"
                    MySubSubTreeNode = MySubTreeNode.Nodes.Add("VCI 246/3-5")
                    ' 1361 is the highest condensing key. The heat pump keys that follow start at
                    ' 500, and their 35/28 copies start at 1500.
                    MySubSubTreeNode.Tag = "1361"
                    '####################################################################################################################
                    ' WP SW 55/45
                    '####################################################################################################################
                    ' Sole/Wasser - Wärmepumpe '
                    MyTreeNode = .Nodes.Add("Wärmepumpe Sole/Wasser 55/45")
                    ' Brine/water heat pumps at 55/45, keyed from 500. Their 35/28 copies further
                    ' down add 1000 to each key, as the boilers do.
                    MyTreeNode.Tag = "0"
                    '~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~'
                    '~ geoTHERM
                    '~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~'
                    MySubTreeNode = MyTreeNode.Nodes.Add("geoTHERM")
                    ' First heading of the brine/water 55/45 root. MyTreeNode now points at this
                    ' heat pump root.
                    MySubTreeNode.Tag = "0"

                    MySubSubTreeNode = MySubTreeNode.Nodes.Add("VWS 61/2")
                    ' 500 starts the heat pump keys. The same VWS 61/2 text reappears under the
                    ' 35/28 root with key 1500.
                    MySubSubTreeNode.Tag = "500"
                    MySubSubTreeNode = MySubTreeNode.Nodes.Add("VWS 81/2")
                    MySubSubTreeNode.Tag = "501"
                    MySubSubTreeNode = MySubTreeNode.Nodes.Add("VWS 101/2")
                    MySubSubTreeNode.Tag = "502"
                    MySubSubTreeNode = MySubTreeNode.Nodes.Add("VWS 141/2")
                    MySubSubTreeNode.Tag = "503"
                    MySubSubTreeNode = MySubTreeNode.Nodes.Add("VWS 171/2")
                    ' 504 ends the first five models, the ones listed before the blank line.
                    MySubSubTreeNode.Tag = "504"

                    MySubSubTreeNode = MySubTreeNode.Nodes.Add("VWS 220/2")
                    ' Continues geoTHERM without a break, 505 to 512 after 500 to 504. The blank
                    ' line is only a visual split.
                    MySubSubTreeNode.Tag = "505"
                    MySubSubTreeNode = MySubTreeNode.Nodes.Add("VWS 300/2")
                    MySubSubTreeNode.Tag = "506"
                    MySubSubTreeNode = MySubTreeNode.Nodes.Add("VWS 380/2")
                    MySubSubTreeNode.Tag = "507"
                    MySubSubTreeNode = MySubTreeNode.Nodes.Add("VWS 460/2")
                    MySubSubTreeNode.Tag = "508"
                    MySubSubTreeNode = MySubTreeNode.Nodes.Add("VWS 22/1 P")
                    ' The P models, VWS 22/1 P to 44/1 P, continue at 509 under the same heading.
                    MySubSubTreeNode.Tag = "509"
                    MySubSubTreeNode = MySubTreeNode.Nodes.Add("VWS 28/1 P")
                    MySubSubTreeNode.Tag = "510"
                    MySubSubTreeNode = MySubTreeNode.Nodes.Add("VWS 38/1 P")
                    MySubSubTreeNode.Tag = "511"
                    MySubSubTreeNode = MySubTreeNode.Nodes.Add("VWS 44/1 P")
                    ' 512 ends geoTHERM brine/water. 513 to 519 are unused, and 520 starts the
                    ' water/water geoTHERM models.
                    MySubSubTreeNode.Tag = "512"

                    '~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~'
                    '~ geoTHERM plus
                    '~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~'
                    MySubTreeNode = MyTreeNode.Nodes.Add("geoTHERM plus")
                    ' geoTHERM plus heading, with six brine/water leaves.
                    MySubTreeNode.Tag = "0"

                    MySubSubTreeNode = MySubTreeNode.Nodes.Add("VWS 62/2")
                    ' geoTHERM plus keys 550 to 552 and 570 to 572. The range 560 to 562 between
                    ' them belongs to the water/water geoTHERM plus models.
                    MySubSubTreeNode.Tag = "550"
                    MySubSubTreeNode = MySubTreeNode.Nodes.Add("VWS 82/2")
                    MySubSubTreeNode.Tag = "551"
                    MySubSubTreeNode = MySubTreeNode.Nodes.Add("VWS 102/2")
                    MySubSubTreeNode.Tag = "552"
                    MySubSubTreeNode = MySubTreeNode.Nodes.Add("VWS 64/2")
                    ' VWS 64/2 starts a new ten at 570. Its list position mirrors 550: 62/2 is 550
                    ' and 64/2 is 570, and 102/2 is 552 and 104/2 is 572.
                    MySubSubTreeNode.Tag = "570"
                    MySubSubTreeNode = MySubTreeNode.Nodes.Add("VWS 84/2")
                    MySubSubTreeNode.Tag = "571"
                    MySubSubTreeNode = MySubTreeNode.Nodes.Add("VWS 104/2")
                    MySubSubTreeNode.Tag = "572"

                    '~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~'
                    '~ geoTHERM exclusiv
                    '~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~'
                    MySubTreeNode = MyTreeNode.Nodes.Add("geoTHERM exclusiv")
                    ' geoTHERM exclusiv heading under the brine/water 55/45 root.
                    MySubTreeNode.Tag = "0"

                    ' geoTHERM exclusiv keys 580 to 582, the highest brine/water keys at 55/45.
                    MySubSubTreeNode = MySubTreeNode.Nodes.Add("VWS 63/2")
                    ' 580, whose partner is 1580.
                    MySubSubTreeNode.Tag = "580"
                    MySubSubTreeNode = MySubTreeNode.Nodes.Add("VWS 83/2")
                    MySubSubTreeNode.Tag = "581"
                    MySubSubTreeNode = MySubTreeNode.Nodes.Add("VWS 103/2")
                    MySubSubTreeNode.Tag = "582"


                    '####################################################################################################################
                    ' WP SW 35/28
                    '####################################################################################################################
                    ' Sole/Wasser - Wärmepumpe '
                    MyTreeNode = .Nodes.Add("Wärmepumpe Sole/Wasser 35/28")
                    ' 35/28 copy of the brine/water block. Keys add 1000, e.g. VWS 61/2 moves from
                    ' 500 to 1500 and VWS 103/2 from 582 to 1582.
                    MyTreeNode.Tag = "0"
                    '~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~'
                    '~ geoTHERM
                    '~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~'
                    MySubTreeNode = MyTreeNode.Nodes.Add("geoTHERM")
                    ' First heading of the brine/water 35/28 root.
                    MySubTreeNode.Tag = "0"

                    MySubSubTreeNode = MySubTreeNode.Nodes.Add("VWS 61/2")
                    MySubSubTreeNode.Tag = "1500"
                    MySubSubTreeNode = MySubTreeNode.Nodes.Add("VWS 81/2")
                    MySubSubTreeNode.Tag = "1501"
                    MySubSubTreeNode = MySubTreeNode.Nodes.Add("VWS 101/2")
                    MySubSubTreeNode.Tag = "1502"
                    MySubSubTreeNode = MySubTreeNode.Nodes.Add("VWS 141/2")
                    MySubSubTreeNode.Tag = "1503"
                    MySubSubTreeNode = MySubTreeNode.Nodes.Add("VWS 171/2")
                    MySubSubTreeNode.Tag = "1504"

                    MySubSubTreeNode = MySubTreeNode.Nodes.Add("VWS 220/2")
                    ' 1505 = 505 + 1000. The numbering runs on past the blank line, as at 55/45.
                    MySubSubTreeNode.Tag = "1505"
                    MySubSubTreeNode = MySubTreeNode.Nodes.Add("VWS 300/2")
                    MySubSubTreeNode.Tag = "1506"
                    MySubSubTreeNode = MySubTreeNode.Nodes.Add("VWS 380/2")
                    MySubSubTreeNode.Tag = "1507"
                    MySubSubTreeNode = MySubTreeNode.Nodes.Add("VWS 460/2")
                    MySubSubTreeNode.Tag = "1508"
                    MySubSubTreeNode = MySubTreeNode.Nodes.Add("VWS 22/1 P")
                    ' 1509, the first P model at 35/28, is 509 + 1000.
                    MySubSubTreeNode.Tag = "1509"
                    MySubSubTreeNode = MySubTreeNode.Nodes.Add("VWS 28/1 P")
                    MySubSubTreeNode.Tag = "1510"
                    MySubSubTreeNode = MySubTreeNode.Nodes.Add("VWS 38/1 P")
                    MySubSubTreeNode.Tag = "1511"
                    MySubSubTreeNode = MySubTreeNode.Nodes.Add("VWS 44/1 P")
                    MySubSubTreeNode.Tag = "1512"

                    '~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~'
                    '~ geoTHERM plus
                    '~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~'
                    MySubTreeNode = MyTreeNode.Nodes.Add("geoTHERM plus")
                    ' geoTHERM plus heading at 35/28.
                    MySubTreeNode.Tag = "0"

                    MySubSubTreeNode = MySubTreeNode.Nodes.Add("VWS 62/2")
                    ' 1550 = 550 + 1000.
                    MySubSubTreeNode.Tag = "1550"
                    MySubSubTreeNode = MySubTreeNode.Nodes.Add("VWS 82/2")
                    MySubSubTreeNode.Tag = "1551"
                    MySubSubTreeNode = MySubTreeNode.Nodes.Add("VWS 102/2")
                    MySubSubTreeNode.Tag = "1552"
                    MySubSubTreeNode = MySubTreeNode.Nodes.Add("VWS 64/2")
                    ' 1570 = 570 + 1000. 1560 to 1562 are left to the water/water copy.
                    MySubSubTreeNode.Tag = "1570"
                    MySubSubTreeNode = MySubTreeNode.Nodes.Add("VWS 84/2")
                    MySubSubTreeNode.Tag = "1571"
                    MySubSubTreeNode = MySubTreeNode.Nodes.Add("VWS 104/2")
                    MySubSubTreeNode.Tag = "1572"

                    '~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~'
                    '~ geoTHERM exclusiv
                    '~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~'
                    MySubTreeNode = MyTreeNode.Nodes.Add("geoTHERM exclusiv")
                    ' geoTHERM exclusiv heading at 35/28.
                    MySubTreeNode.Tag = "0"

                    MySubSubTreeNode = MySubTreeNode.Nodes.Add("VWS 63/2")
                    ' 1580 = 580 + 1000.
                    MySubSubTreeNode.Tag = "1580"
                    MySubSubTreeNode = MySubTreeNode.Nodes.Add("VWS 83/2")
                    MySubSubTreeNode.Tag = "1581"
                    MySubSubTreeNode = MySubTreeNode.Nodes.Add("VWS 103/2")
                    MySubSubTreeNode.Tag = "1582"

                    '####################################################################################################################
                    ' WP WW 55/45
                    '####################################################################################################################
                    ' Wasser/Wasser - Wärmepumpe '
                    MyTreeNode = .Nodes.Add("Wärmepumpe Wasser/Wasser 55/45")
                    ' Water/water heat pumps at 55/45. Keys 520 to 532 fit between the brine/water
                    ' runs 500 to 512 and 550 onward.
                    MyTreeNode.Tag = "0"
                    '~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~'
                    '~ geoTHERM
                    '~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~'
                    MySubTreeNode = MyTreeNode.Nodes.Add("geoTHERM")
                    ' The heading text "geoTHERM" appears again, now under the water/water root.
                    ' Each of the six heat pump roots has a heading with this text.
                    MySubTreeNode.Tag = "0"

                    MySubSubTreeNode = MySubTreeNode.Nodes.Add("VWW 61/2")
                    ' VWW 61/2 at 520 is the key of VWS 61/2, 500, plus 20. The same plus-20 link
                    ' holds through this series, e.g. VWS 44/1 P is 512 and VWW 44/1 P is 532.
                    MySubSubTreeNode.Tag = "520"
                    MySubSubTreeNode = MySubTreeNode.Nodes.Add("VWW 81/2")
                    MySubSubTreeNode.Tag = "521"
                    MySubSubTreeNode = MySubTreeNode.Nodes.Add("VWW 101/2")
                    MySubSubTreeNode.Tag = "522"
                    MySubSubTreeNode = MySubTreeNode.Nodes.Add("VWW 141/2")
                    MySubSubTreeNode.Tag = "523"
                    MySubSubTreeNode = MySubTreeNode.Nodes.Add("VWW 171/2")
                    MySubSubTreeNode.Tag = "524"

                    MySubSubTreeNode = MySubTreeNode.Nodes.Add("VWW 220/2")
                    MySubSubTreeNode.Tag = "525"
                    MySubSubTreeNode = MySubTreeNode.Nodes.Add("VWW 300/2")
                    MySubSubTreeNode.Tag = "526"
                    MySubSubTreeNode = MySubTreeNode.Nodes.Add("VWW 380/2")
                    MySubSubTreeNode.Tag = "527"
                    MySubSubTreeNode = MySubTreeNode.Nodes.Add("VWW 460/2")
                    MySubSubTreeNode.Tag = "528"
                    MySubSubTreeNode = MySubTreeNode.Nodes.Add("VWW 22/1 P")
                    ' 529, the first VWW P model, is 509 + 20.
                    MySubSubTreeNode.Tag = "529"
                    MySubSubTreeNode = MySubTreeNode.Nodes.Add("VWW 28/1 P")
                    MySubSubTreeNode.Tag = "530"
                    MySubSubTreeNode = MySubTreeNode.Nodes.Add("VWW 38/1 P")
                    MySubSubTreeNode.Tag = "531"
                    MySubSubTreeNode = MySubTreeNode.Nodes.Add("VWW 44/1 P")
                    ' 532 ends the series. 533 to 539 are unused, and 540 belongs to air/water.
                    MySubSubTreeNode.Tag = "532"

                    '~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~'
                    '~ geoTHERM plus
                    '~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~'
                    MySubTreeNode = MyTreeNode.Nodes.Add("geoTHERM plus")
                    ' geoTHERM plus heading for water/water. It has three leaves, where the
                    ' brine/water heading has six.
                    MySubTreeNode.Tag = "0"

                    MySubSubTreeNode = MySubTreeNode.Nodes.Add("VWW 62/2")
                    ' Water/water geoTHERM plus keys 560 to 562. They fill the gap left between
                    ' the brine/water plus runs 550 to 552 and 570 to 572.
                    MySubSubTreeNode.Tag = "560"
                    MySubSubTreeNode = MySubTreeNode.Nodes.Add("VWW 82/2")
                    ' 561, one above VWW 62/2 at 560.
                    MySubSubTreeNode.Tag = "561"
                    MySubSubTreeNode = MySubTreeNode.Nodes.Add("VWW 102/2")
                    ' 562. Its partner in the 35/28 root is 1562.
                    MySubSubTreeNode.Tag = "562"

                    '####################################################################################################################
                    ' WP WW 35/28
                    '####################################################################################################################
                    ' Wasser/Wasser - Wärmepumpe '
                    MyTreeNode = .Nodes.Add("Wärmepumpe Wasser/Wasser 35/28")
                    ' 35/28 copy of the water/water block. Keys add 1000, e.g. VWW 61/2 moves from
                    ' 520 to 1520 and VWW 102/2 from 562 to 1562.
                    MyTreeNode.Tag = "0"
                    '~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~'
                    '~ geoTHERM
                    '~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~'
                    MySubTreeNode = MyTreeNode.Nodes.Add("geoTHERM")
                    ' First heading of the water/water 35/28 root.
                    MySubTreeNode.Tag = "0"

                    MySubSubTreeNode = MySubTreeNode.Nodes.Add("VWW 61/2")
                    MySubSubTreeNode.Tag = "1520"
                    MySubSubTreeNode = MySubTreeNode.Nodes.Add("VWW 81/2")
                    MySubSubTreeNode.Tag = "1521"
                    MySubSubTreeNode = MySubTreeNode.Nodes.Add("VWW 101/2")
                    MySubSubTreeNode.Tag = "1522"
                    MySubSubTreeNode = MySubTreeNode.Nodes.Add("VWW 141/2")
                    MySubSubTreeNode.Tag = "1523"
                    MySubSubTreeNode = MySubTreeNode.Nodes.Add("VWW 171/2")
                    MySubSubTreeNode.Tag = "1524"

                    MySubSubTreeNode = MySubTreeNode.Nodes.Add("VWW 220/2")
                    ' 1525 = 525 + 1000.
                    MySubSubTreeNode.Tag = "1525"
                    MySubSubTreeNode = MySubTreeNode.Nodes.Add("VWW 300/2")
                    MySubSubTreeNode.Tag = "1526"
                    MySubSubTreeNode = MySubTreeNode.Nodes.Add("VWW 380/2")
                    MySubSubTreeNode.Tag = "1527"
                    MySubSubTreeNode = MySubTreeNode.Nodes.Add("VWW 460/2")
                    MySubSubTreeNode.Tag = "1528"
                    MySubSubTreeNode = MySubTreeNode.Nodes.Add("VWW 22/1 P")
                    MySubSubTreeNode.Tag = "1529"
                    MySubSubTreeNode = MySubTreeNode.Nodes.Add("VWW 28/1 P")
                    MySubSubTreeNode.Tag = "1530"
                    MySubSubTreeNode = MySubTreeNode.Nodes.Add("VWW 38/1 P")
                    MySubSubTreeNode.Tag = "1531"
                    MySubSubTreeNode = MySubTreeNode.Nodes.Add("VWW 44/1 P")
                    ' 1532 = 532 + 1000.
                    MySubSubTreeNode.Tag = "1532"

                    '~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~'
                    '~ geoTHERM plus
                    '~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~'
                    MySubTreeNode = MyTreeNode.Nodes.Add("geoTHERM plus")
                    ' geoTHERM plus heading at water/water 35/28.
                    MySubTreeNode.Tag = "0"

                    MySubSubTreeNode = MySubTreeNode.Nodes.Add("VWW 62/2")
                    ' 1560 = 560 + 1000. It sits between the brine/water 1552 and 1570.
                    MySubSubTreeNode.Tag = "1560"
                    MySubSubTreeNode = MySubTreeNode.Nodes.Add("VWW 82/2")
                    MySubSubTreeNode.Tag = "1561"
                    MySubSubTreeNode = MySubTreeNode.Nodes.Add("VWW 102/2")
                    ' 1562 ends the water/water 35/28 root.
                    MySubSubTreeNode.Tag = "1562"
                    '####################################################################################################################
                    ' WP LW 55/45
                    '####################################################################################################################
                    ' Luft/Wasser - Wärmepumpe '
                    MyTreeNode = .Nodes.Add("Wärmepumpe Luft/Wasser 55/45")
                    ' Air/water heat pumps at 55/45, keys 540 and 541. The 35/28 copy follows with
                    ' 1540 and 1541.
                    MyTreeNode.Tag = "0"
                    '~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~'
                    '~ geoTHERM
                    '~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~'
                    MySubTreeNode = MyTreeNode.Nodes.Add("geoTHERM")
                    ' geoTHERM heading under the air/water 55/45 root.
                    MySubTreeNode.Tag = "0"

                    MySubSubTreeNode = MySubTreeNode.Nodes.Add("VWL 71")
                    ' 540 sits between the water/water 532 and the brine/water plus 550.
                    MySubSubTreeNode.Tag = "540"
                    MySubSubTreeNode = MySubTreeNode.Nodes.Add("VWL 91")
                    ' 541, whose partner is 1541.
                    MySubSubTreeNode.Tag = "541"

                    '####################################################################################################################
                    ' WP LW 35/28
                    '####################################################################################################################
                    ' Luft/Wasser - Wärmepumpe '
                    MyTreeNode = .Nodes.Add("Wärmepumpe Luft/Wasser 35/28")
                    ' 35/28 copy of the air/water block, with 540 and 541 plus 1000.
                    MyTreeNode.Tag = "0"
                    '~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~'
                    '~ geoTHERM
                    '~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~'
                    MySubTreeNode = MyTreeNode.Nodes.Add("geoTHERM")
                    ' geoTHERM heading under the air/water 35/28 root.
                    MySubTreeNode.Tag = "0"

                    MySubSubTreeNode = MySubTreeNode.Nodes.Add("VWL 71")
                    ' 1540 = 540 + 1000.
                    MySubSubTreeNode.Tag = "1540"
                    MySubSubTreeNode = MySubTreeNode.Nodes.Add("VWL 91")
                    ' 1541 = 541 + 1000, the last heat pump key in this branch.
                    MySubSubTreeNode.Tag = "1541"
                    '####################################################################################################################
                    ' Solarkollektoren
                    '####################################################################################################################
                    ' Solarkollektoren '
                    MyTreeNode = .Nodes.Add("Solarkollektoren")
                    ' Solar collectors have one root with no flow-temperature split, so they have
                    ' no plus-1000 copy. Their keys start at 3000, above every key in this branch.
                    MyTreeNode.Tag = "0"
                    '~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~'
                    '~ auroTHERM
                    '~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~'
                    MySubTreeNode = MyTreeNode.Nodes.Add("auroTHERM")
                    ' auroTHERM heading under the single solar root.
                    MySubTreeNode.Tag = "0"

                    ' auroTHERM keys 3000 and 3001. The V and H entries share the VFK 145 type and
                    ' differ only by key and suffix.
                    MySubSubTreeNode = MySubTreeNode.Nodes.Add("VFK 145 V")
                    MySubSubTreeNode.Tag = "3000"
                    MySubSubTreeNode = MySubTreeNode.Nodes.Add("VFK 145 H")
                    MySubSubTreeNode.Tag = "3001"

                    ' auroTHERM plus heading under the same solar root.
                    MySubTreeNode = MyTreeNode.Nodes.Add("auroTHERM plus")
                    MySubTreeNode.Tag = "0"
                    ' auroTHERM plus keys 3002 and 3003, following on from auroTHERM without a
                    ' gap.
                    MySubSubTreeNode = MySubTreeNode.Nodes.Add("VFK 150 V")
                    ' 3002 follows 3001 directly. V and H keep the same order here as in
                    ' auroTHERM.
                    MySubSubTreeNode.Tag = "3002"
                    MySubSubTreeNode = MySubTreeNode.Nodes.Add("VFK 150 H")
                    MySubSubTreeNode.Tag = "3003"

                    MySubTreeNode = MyTreeNode.Nodes.Add("auroTHERM exclusic")
                    MySubTreeNode.Tag = "0"
                    ' The heading text "auroTHERM exclusic" is displayed as it stands. Its four
                    ' VTK models take 3004 to 3007, the highest keys in the tree.
                    MySubSubTreeNode = MySubTreeNode.Nodes.Add("VTK 570")
                    ' 3004 starts the VTK run after the auroTHERM plus keys 3002 and 3003.
                    MySubSubTreeNode.Tag = "3004"
                    MySubSubTreeNode = MySubTreeNode.Nodes.Add("VTK 1140")
                    MySubSubTreeNode.Tag = "3005"
                    MySubSubTreeNode = MySubTreeNode.Nodes.Add("VTK 5702")
                    MySubSubTreeNode.Tag = "3006"
                    MySubSubTreeNode = MySubTreeNode.Nodes.Add("VTK 11402")
                    MySubSubTreeNode.Tag = "3007"
                    ' Only this last series heading and the last root are collapsed here. Headings
                    ' added earlier get no Collapse call in this branch.
                    MySubTreeNode.Collapse()
                    MyTreeNode.Collapse()


                    ' Must stay after the last Add. Every branch passes 0 here.
                    Call Herstellerdatenbank_Erzeuger_Selektieren(0)

                End With
            ' Keys in this branch run without gaps from 1 to 44 and follow no plus-1000 rule. The
            ' 35/28 copies sit directly after the 55/45 block: brine/water 35/28 = 55/45 key + 18
            ' (the 18 models in that block), and air/water 35/28 = 55/45 key + 4.
            Case 1
                ' The nodes are declared again inside this Case. A Dim inside a Case block is
                ' local to that block, so the same names in branch 10 do not clash.
                With TreeView_Erzeuger_Herstellerdatenbank_Detail
                    ' Clear before filling, as in the other branches, so no nodes from a previous
                    ' manufacturer remain.
                    .Nodes.Clear()

                    ' Sole/Wasser - Wärmepumpe '
                    Dim MyTreeNode, MySubTreeNode, MySubSubTreeNode As TreeNode

                    '####################################################################################################################
                    ' WP SW 55/45
                    '####################################################################################################################
                    MyTreeNode = .Nodes.Add("Sole/Wasser Wärmepumpe 55/45")
                    ' Root heading for brine/water heat pumps at 55/45. The label wording differs
                    ' from branch 10, but only the Tag values identify models.
                    MyTreeNode.Tag = "0"
                    '~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~'
                    '~ Thermia Diplomat
                    '~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~'
                    MySubTreeNode = MyTreeNode.Nodes.Add("Thermia Diplomat")
                    ' First series heading under the 55/45 brine/water root of branch 1.
                    ' MyTreeNode holds that root until the 35/28 root is added.
                    MySubTreeNode.Tag = "0"

                    MySubSubTreeNode = MySubTreeNode.Nodes.Add("Typ 4")
                    ' Keys start at 1 here. Every key in this branch lies below the smallest key
                    ' in branch 10, which is 101.
                    MySubSubTreeNode.Tag = "1"
                    MySubSubTreeNode = MySubTreeNode.Nodes.Add("Typ 6")
                    ' Typ 6 gets key 2: the series start, 1, plus its list position, 1.
                    MySubSubTreeNode.Tag = "2"
                    MySubSubTreeNode = MySubTreeNode.Nodes.Add("Typ 8")
                    MySubSubTreeNode.Tag = "3"
                    MySubSubTreeNode = MySubTreeNode.Nodes.Add("Typ 10")
                    MySubSubTreeNode.Tag = "4"
                    MySubSubTreeNode = MySubTreeNode.Nodes.Add("Typ 12")
                    MySubSubTreeNode.Tag = "5"
                    MySubSubTreeNode = MySubTreeNode.Nodes.Add("Typ 16")
                    ' Typ 16, key 6, ends Thermia Diplomat. The next series starts at 7 with no
                    ' gap.
                    MySubSubTreeNode.Tag = "6"

                    '~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~'
                    '~ Thermia Diplomat DUO
                    '~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~'
                    MySubTreeNode = MyTreeNode.Nodes.Add("Thermia Diplomat Duo")
                    ' Heading for the Duo series. Its six leaves keep the same Typ order as the
                    ' series above.
                    MySubTreeNode.Tag = "0"

                    MySubSubTreeNode = MySubTreeNode.Nodes.Add("Typ 4")
                    ' Thermia Diplomat Duo keys 7 to 12. The same six Typ texts repeat under each
                    ' series, so only the Tag tells them apart.
                    MySubSubTreeNode.Tag = "7"
                    MySubSubTreeNode = MySubTreeNode.Nodes.Add("Typ 6")
                    MySubSubTreeNode.Tag = "8"
                    MySubSubTreeNode = MySubTreeNode.Nodes.Add("Typ 8")
                    MySubSubTreeNode.Tag = "9"
                    MySubSubTreeNode = MySubTreeNode.Nodes.Add("Typ 10")
                    ' Typ 10 of the Duo series is key 10: the series start, 7, plus its list
                    ' position, 3.
                    MySubSubTreeNode.Tag = "10"
                    MySubSubTreeNode = MySubTreeNode.Nodes.Add("Typ 12")
                    MySubSubTreeNode.Tag = "11"
                    MySubSubTreeNode = MySubTreeNode.Nodes.Add("Typ 16")
                    MySubSubTreeNode.Tag = "12"
                    '~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~'
                    '~ Comfort
                    '~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~'
                    MySubTreeNode = MyTreeNode.Nodes.Add("Comfort")
                    ' Comfort heading, the third and last series of the 55/45 brine/water root.
                    MySubTreeNode.Tag = "0"

                    MySubSubTreeNode = MySubTreeNode.Nodes.Add("Typ 4")
                    ' Comfort keys 13 to 18. This closes the 55/45 brine/water block that sets the
                    ' offset of 18 used below.
                    MySubSubTreeNode.Tag = "13"
                    MySubSubTreeNode = MySubTreeNode.Nodes.Add("Typ 6")
                    ' 14 = 13 + 1, Comfort Typ 6.
                    MySubSubTreeNode.Tag = "14"
                    MySubSubTreeNode = MySubTreeNode.Nodes.Add("Typ 8")
                    MySubSubTreeNode.Tag = "15"
                    MySubSubTreeNode = MySubTreeNode.Nodes.Add("Typ 10")
                    MySubSubTreeNode.Tag = "16"
                    MySubSubTreeNode = MySubTreeNode.Nodes.Add("Typ 12")
                    MySubSubTreeNode.Tag = "17"
                    MySubSubTreeNode = MySubTreeNode.Nodes.Add("Typ 16")
                    MySubSubTreeNode.Tag = "18"

                    '####################################################################################################################
                    ' WP SW 35/28
                    '####################################################################################################################
                    MyTreeNode = .Nodes.Add("Sole/Wasser Wärmepumpe 35/28")
                    ' 35/28 copy of the brine/water block, with the same three series and six
                    ' types each. The keys are the 55/45 keys plus 18, giving 19 to 36.
                    MyTreeNode.Tag = "0"
                    '~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~'
                    '~ Thermia Diplomat
                    '~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~'
                    MySubTreeNode = MyTreeNode.Nodes.Add("Thermia Diplomat")
                    ' First heading of the 35/28 brine/water root in branch 1.
                    MySubTreeNode.Tag = "0"

                    MySubSubTreeNode = MySubTreeNode.Nodes.Add("Typ 4")
                    ' Key 19 is Typ 4 of the 55/45 Thermia Diplomat (key 1) plus 18. The offset
                    ' holds for all 18 models of this root, up to Comfort Typ 16: 18 + 18 = 36.
                    MySubSubTreeNode.Tag = "19"
                    MySubSubTreeNode = MySubTreeNode.Nodes.Add("Typ 6")
                    ' 20 = 2 + 18, Typ 6 of Thermia Diplomat at 35/28.
                    MySubSubTreeNode.Tag = "20"
                    MySubSubTreeNode = MySubTreeNode.Nodes.Add("Typ 8")
                    MySubSubTreeNode.Tag = "21"
                    MySubSubTreeNode = MySubTreeNode.Nodes.Add("Typ 10")
                    MySubSubTreeNode.Tag = "22"
                    MySubSubTreeNode = MySubTreeNode.Nodes.Add("Typ 12")
                    MySubSubTreeNode.Tag = "23"
                    MySubSubTreeNode = MySubTreeNode.Nodes.Add("Typ 16")
                    MySubSubTreeNode.Tag = "24"

                    '~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~'
                    '~ Thermia Diplomat DUO
                    '~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~'
                    MySubTreeNode = MyTreeNode.Nodes.Add("Thermia Diplomat Duo")
                    ' Duo heading under the 35/28 root.
                    MySubTreeNode.Tag = "0"
                    MySubSubTreeNode = MySubTreeNode.Nodes.Add("Typ 4")
                    ' Diplomat Duo at 35/28: 25 is Typ 4 of the 55/45 Duo (key 7) plus 18.
                    MySubSubTreeNode.Tag = "25"
                    MySubSubTreeNode = MySubTreeNode.Nodes.Add("Typ 6")
                    ' 26 = 8 + 18, Duo Typ 6.
                    MySubSubTreeNode.Tag = "26"
                    MySubSubTreeNode = MySubTreeNode.Nodes.Add("Typ 8")
                    MySubSubTreeNode.Tag = "27"
                    MySubSubTreeNode = MySubTreeNode.Nodes.Add("Typ 10")
                    MySubSubTreeNode.Tag = "28"
                    MySubSubTreeNode = MySubTreeNode.Nodes.Add("Typ 12")
                    MySubSubTreeNode.Tag = "29"
                    MySubSubTreeNode = MySubTreeNode.Nodes.Add("Typ 16")
                    ' 30 = 12 + 18, Typ 16 of the Duo series.
                    MySubSubTreeNode.Tag = "30"

                    '~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~'
                    '~ Comfort
                    '~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~'
                    MySubTreeNode = MyTreeNode.Nodes.Add("Comfort")
                    ' Comfort heading at 35/28.
                    MySubTreeNode.Tag = "0"
                    MySubSubTreeNode = MySubTreeNode.Nodes.Add("Typ 4")
                    ' Comfort at 35/28: 31 is Typ 4 of the 55/45 Comfort (key 13) plus 18.
                    MySubSubTreeNode.Tag = "31"
                    MySubSubTreeNode = MySubTreeNode.Nodes.Add("Typ 6")
                    ' 32 = 14 + 18, Comfort Typ 6.
                    MySubSubTreeNode.Tag = "32"
                    MySubSubTreeNode = MySubTreeNode.Nodes.Add("Typ 8")
                    MySubSubTreeNode.Tag = "33"
                    MySubSubTreeNode = MySubTreeNode.Nodes.Add("Typ 10")
                    MySubSubTreeNode.Tag = "34"
                    MySubSubTreeNode = MySubTreeNode.Nodes.Add("Typ 12")
                    MySubSubTreeNode.Tag = "35"
                    MySubSubTreeNode = MySubTreeNode.Nodes.Add("Typ 16")
                    ' 36 = 18 + 18, the last brine/water key of branch 1.
                    MySubSubTreeNode.Tag = "36"

                    ' Luft/Wasser - Wärmepumpe '

                    '####################################################################################################################
                    ' WP LW 55/45
                    '####################################################################################################################
                    MyTreeNode = .Nodes.Add("Luft/Wasser Wärmepumpe 55/45")
                    ' Air/water 55/45 block. Keys 37 to 40 go on directly from the brine/water
                    ' keys that end at 36.
                    MyTreeNode.Tag = "0"
                    '~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~'
                    '~ Atria
                    '~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~'
                    MySubTreeNode = MyTreeNode.Nodes.Add("Atria")
                    ' Atria heading, the only series under the air/water roots of branch 1.
                    MySubTreeNode.Tag = "0"
                    ' Atria has no Typ 4, so its four models start at Typ 6, with keys 37 to 40.
                    MySubSubTreeNode = MySubTreeNode.Nodes.Add("Typ 6")
                    MySubSubTreeNode.Tag = "37"
                    MySubSubTreeNode = MySubTreeNode.Nodes.Add("Typ 8")
                    ' 38, Atria Typ 8, the second of the four models.
                    MySubSubTreeNode.Tag = "38"
                    MySubSubTreeNode = MySubTreeNode.Nodes.Add("Typ 10")
                    MySubSubTreeNode.Tag = "39"
                    MySubSubTreeNode = MySubTreeNode.Nodes.Add("Typ 12")
                    ' 40 ends the 55/45 air/water block. The offset of 4 used below is this
                    ' block's model count.
                    MySubSubTreeNode.Tag = "40"

                    '####################################################################################################################
                    ' WP LW 35/28
                    '####################################################################################################################
                    MyTreeNode = .Nodes.Add("Luft/Wasser Wärmepumpe 35/28")
                    ' Keys 41 to 44 are the 55/45 Atria keys 37 to 40 plus 4. A fifth Atria model
                    ' would shift this offset, so both blocks would need renumbering together.
                    MyTreeNode.Tag = "0"
                    '~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~'
                    '~ Atria
                    '~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~'
                    MySubTreeNode = MyTreeNode.Nodes.Add("Atria")
                    ' Atria heading under the 35/28 air/water root.
                    MySubTreeNode.Tag = "0"
                    MySubSubTreeNode = MySubTreeNode.Nodes.Add("Typ 6")
                    ' 41 = 37 + 4, Atria Typ 6 at 35/28.
                    MySubSubTreeNode.Tag = "41"
                    MySubSubTreeNode = MySubTreeNode.Nodes.Add("Typ 8")
                    MySubSubTreeNode.Tag = "42"
                    MySubSubTreeNode = MySubTreeNode.Nodes.Add("Typ 10")
                    MySubSubTreeNode.Tag = "43"
                    MySubSubTreeNode = MySubTreeNode.Nodes.Add("Typ 12")
                    ' 44 = 40 + 4, the highest key in branch 1.
                    MySubSubTreeNode.Tag = "44"
                    ' As in branch 10, only the last series heading and the last root are
                    ' collapsed.
                    MySubTreeNode.Collapse()
                    MyTreeNode.Collapse()

                    ' Same call and argument as the other branches, made only after the full tree
                    ' is built.
                    Call Herstellerdatenbank_Erzeuger_Selektieren(0)

                End With

        End Select

    End Sub

End Class
