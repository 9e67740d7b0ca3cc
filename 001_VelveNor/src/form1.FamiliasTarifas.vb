Imports MySql.Data.MySqlClient
Imports MySql.Data
Imports NITGEN.SDK.NBioBSP
Imports System.Data.OleDb
Partial Public Class form1
    Inherits System.Windows.Forms.Form


    ''' <summary>
    ''' Fills every family dropdown on the tarifas form with one identical list: a "Seleccionar
    ''' Familia" placeholder at index 0, then one "id - descripcion" entry per row of the familias
    ''' table, with the placeholder preselected. Each box is named in three places: the
    ''' clear/placeholder block, the Read loop and the SelectedIndex block. A box added to or
    ''' dropped from one of them must be changed in all three, or it ends up with no families or no
    ''' preselected placeholder.
    ''' </summary>
    Sub llenarfamtar()
        ' The boxes come in eight runs of 24: 25–48, 73–96, 121–144, 169–192, 217–240, 265–288,
        ' 313–336 and 361–384. Each run starts 48 above the one before, and the 24 numbers between
        ' runs (49–72, 97–120 and so on) are never touched here. Clearing first means a repeat
        ' call replaces the list instead of appending a second copy of every family.
        tarifas.ComboBox25.Items.Clear()
        ' The placeholder goes in before any database row, so it is always index 0. That holds
        ' even when the query returns nothing, which keeps the later SelectedIndex = 0 valid.
        tarifas.ComboBox25.Items.Add("Seleccionar Familia")

        ' The same Clear-then-Add pair repeats for every box below. Take ComboBox26: if an earlier
        ' call loaded 10 families, the box held 11 items. Clear takes it to 0 and Add takes it to
        ' 1, so what the box holds does not depend on how many times this method has already run.
        tarifas.ComboBox26.Items.Clear()
        tarifas.ComboBox26.Items.Add("Seleccionar Familia")

        tarifas.ComboBox27.Items.Clear()
        tarifas.ComboBox27.Items.Add("Seleccionar Familia")

        ' Items.Add returns the index it used, and right after Clear that index is 0. Any other
        ' Add placed between a box's Clear and its placeholder Add would push the placeholder to
        ' index 1. The final SelectedIndex = 0 would then select that other item instead.
        tarifas.ComboBox28.Items.Clear()
        tarifas.ComboBox28.Items.Add("Seleccionar Familia")

        tarifas.ComboBox29.Items.Clear()
        tarifas.ComboBox29.Items.Add("Seleccionar Familia")

        tarifas.ComboBox30.Items.Clear()
        tarifas.ComboBox30.Items.Add("Seleccionar Familia")

        ' Inside a run the numbers are consecutive, so a box's position is its number minus the
        ' run's first number. ComboBox31 is position 6 of the first run. The same position in run
        ' k is 31 + 48 × (k − 1), which gives 79, 127, 175 and so on up to 367 in run eight.
        tarifas.ComboBox31.Items.Clear()
        tarifas.ComboBox31.Items.Add("Seleccionar Familia")

        tarifas.ComboBox32.Items.Clear()
        tarifas.ComboBox32.Items.Add("Seleccionar Familia")

        tarifas.ComboBox33.Items.Clear()
        tarifas.ComboBox33.Items.Add("Seleccionar Familia")

        tarifas.ComboBox34.Items.Clear()
        tarifas.ComboBox34.Items.Add("Seleccionar Familia")

        tarifas.ComboBox35.Items.Clear()
        tarifas.ComboBox35.Items.Add("Seleccionar Familia")

        ' The placeholder text contains no " - ", so unlike every family entry it has no id in
        ' front of a separator. Only its index 0 and this exact text tell it apart from a loaded
        ' family.
        tarifas.ComboBox36.Items.Clear()
        tarifas.ComboBox36.Items.Add("Seleccionar Familia")

        tarifas.ComboBox37.Items.Clear()
        tarifas.ComboBox37.Items.Add("Seleccionar Familia")

        tarifas.ComboBox38.Items.Clear()
        tarifas.ComboBox38.Items.Add("Seleccionar Familia")

        tarifas.ComboBox39.Items.Clear()
        tarifas.ComboBox39.Items.Add("Seleccionar Familia")

        tarifas.ComboBox40.Items.Clear()
        tarifas.ComboBox40.Items.Add("Seleccionar Familia")

        tarifas.ComboBox41.Items.Clear()
        tarifas.ComboBox41.Items.Add("Seleccionar Familia")

        ' Each ComboBox has its own Items collection, so filling ComboBox42 changes nothing in
        ' ComboBox41 or ComboBox43. That is why every box needs its own Clear, its own placeholder
        ' Add, its own loop line and its own SelectedIndex line.
        tarifas.ComboBox42.Items.Clear()
        tarifas.ComboBox42.Items.Add("Seleccionar Familia")

        tarifas.ComboBox43.Items.Clear()
        tarifas.ComboBox43.Items.Add("Seleccionar Familia")

        tarifas.ComboBox44.Items.Clear()
        tarifas.ComboBox44.Items.Add("Seleccionar Familia")

        tarifas.ComboBox45.Items.Clear()
        tarifas.ComboBox45.Items.Add("Seleccionar Familia")

        tarifas.ComboBox46.Items.Clear()
        tarifas.ComboBox46.Items.Add("Seleccionar Familia")

        tarifas.ComboBox47.Items.Clear()
        tarifas.ComboBox47.Items.Add("Seleccionar Familia")

        ' ComboBox48 closes the first run: 25 + 23 = 48, so this run has 24 boxes. Each of the
        ' seven runs that follow has the same size, which makes 192 boxes in all.
        tarifas.ComboBox48.Items.Clear()
        tarifas.ComboBox48.Items.Add("Seleccionar Familia")

        ' Second run (73–96). Boxes 49–72 are left as they are.
        tarifas.ComboBox73.Items.Clear()
        ' 73 = 25 + 48, the first box of the second run. The Clear must stay ahead of the Add in
        ' each pair. If they were swapped, Clear would remove the placeholder just added, the box
        ' would reach the Read loop empty, and its first family would land at index 0.
        tarifas.ComboBox73.Items.Add("Seleccionar Familia")

        tarifas.ComboBox74.Items.Clear()
        tarifas.ComboBox74.Items.Add("Seleccionar Familia")

        tarifas.ComboBox75.Items.Clear()
        tarifas.ComboBox75.Items.Add("Seleccionar Familia")

        tarifas.ComboBox76.Items.Clear()
        tarifas.ComboBox76.Items.Add("Seleccionar Familia")

        tarifas.ComboBox77.Items.Clear()
        tarifas.ComboBox77.Items.Add("Seleccionar Familia")

        tarifas.ComboBox78.Items.Clear()
        tarifas.ComboBox78.Items.Add("Seleccionar Familia")

        tarifas.ComboBox79.Items.Clear()
        tarifas.ComboBox79.Items.Add("Seleccionar Familia")

        tarifas.ComboBox80.Items.Clear()
        tarifas.ComboBox80.Items.Add("Seleccionar Familia")

        tarifas.ComboBox81.Items.Clear()
        tarifas.ComboBox81.Items.Add("Seleccionar Familia")

        ' ComboBox82 is position 9 of run two (82 − 73). Position 9 is ComboBox34 in run one and
        ' ComboBox130 in run three, each found as first box + position.
        tarifas.ComboBox82.Items.Clear()
        tarifas.ComboBox82.Items.Add("Seleccionar Familia")

        tarifas.ComboBox83.Items.Clear()
        tarifas.ComboBox83.Items.Add("Seleccionar Familia")

        tarifas.ComboBox84.Items.Clear()
        tarifas.ComboBox84.Items.Add("Seleccionar Familia")

        tarifas.ComboBox85.Items.Clear()
        tarifas.ComboBox85.Items.Add("Seleccionar Familia")

        tarifas.ComboBox86.Items.Clear()
        tarifas.ComboBox86.Items.Add("Seleccionar Familia")

        tarifas.ComboBox87.Items.Clear()
        tarifas.ComboBox87.Items.Add("Seleccionar Familia")

        tarifas.ComboBox88.Items.Clear()
        tarifas.ComboBox88.Items.Add("Seleccionar Familia")

        tarifas.ComboBox89.Items.Clear()
        tarifas.ComboBox89.Items.Add("Seleccionar Familia")

        tarifas.ComboBox90.Items.Clear()
        tarifas.ComboBox90.Items.Add("Seleccionar Familia")

        ' ComboBox91 is position 18 of run two (91 − 73); the same position in run eight is 361 +
        ' 18 = 379.
        tarifas.ComboBox91.Items.Clear()
        tarifas.ComboBox91.Items.Add("Seleccionar Familia")

        tarifas.ComboBox92.Items.Clear()
        tarifas.ComboBox92.Items.Add("Seleccionar Familia")

        tarifas.ComboBox93.Items.Clear()
        tarifas.ComboBox93.Items.Add("Seleccionar Familia")

        tarifas.ComboBox94.Items.Clear()
        tarifas.ComboBox94.Items.Add("Seleccionar Familia")


        tarifas.ComboBox95.Items.Clear()
        tarifas.ComboBox95.Items.Add("Seleccionar Familia")

        tarifas.ComboBox96.Items.Clear()
        tarifas.ComboBox96.Items.Add("Seleccionar Familia")

        tarifas.ComboBox90.Items.Clear()
        tarifas.ComboBox90.Items.Add("Seleccionar Familia")

        ' Third run (121–144). Boxes 97–120 are left as they are.
        tarifas.ComboBox121.Items.Clear()
        ' 121 = 73 + 48. Runs one and two together cover 48 boxes, and once this run is done 72
        ' boxes hold only the placeholder.
        tarifas.ComboBox121.Items.Add("Seleccionar Familia")

        tarifas.ComboBox122.Items.Clear()
        tarifas.ComboBox122.Items.Add("Seleccionar Familia")

        tarifas.ComboBox123.Items.Clear()
        tarifas.ComboBox123.Items.Add("Seleccionar Familia")

        tarifas.ComboBox124.Items.Clear()
        tarifas.ComboBox124.Items.Add("Seleccionar Familia")

        tarifas.ComboBox125.Items.Clear()
        tarifas.ComboBox125.Items.Add("Seleccionar Familia")

        tarifas.ComboBox126.Items.Clear()
        tarifas.ComboBox126.Items.Add("Seleccionar Familia")

        tarifas.ComboBox127.Items.Clear()
        tarifas.ComboBox127.Items.Add("Seleccionar Familia")

        tarifas.ComboBox128.Items.Clear()
        tarifas.ComboBox128.Items.Add("Seleccionar Familia")

        tarifas.ComboBox129.Items.Clear()
        tarifas.ComboBox129.Items.Add("Seleccionar Familia")

        tarifas.ComboBox130.Items.Clear()
        tarifas.ComboBox130.Items.Add("Seleccionar Familia")

        tarifas.ComboBox131.Items.Clear()
        tarifas.ComboBox131.Items.Add("Seleccionar Familia")

        tarifas.ComboBox132.Items.Clear()
        tarifas.ComboBox132.Items.Add("Seleccionar Familia")

        ' ComboBox133 is position 12 of run three (133 − 121). Its counterpart in the last run is
        ' 361 + 12 = 373, which is cleared near the end of this block.
        tarifas.ComboBox133.Items.Clear()
        tarifas.ComboBox133.Items.Add("Seleccionar Familia")

        tarifas.ComboBox134.Items.Clear()
        tarifas.ComboBox134.Items.Add("Seleccionar Familia")

        tarifas.ComboBox135.Items.Clear()
        tarifas.ComboBox135.Items.Add("Seleccionar Familia")

        tarifas.ComboBox136.Items.Clear()
        tarifas.ComboBox136.Items.Add("Seleccionar Familia")

        tarifas.ComboBox137.Items.Clear()
        tarifas.ComboBox137.Items.Add("Seleccionar Familia")

        tarifas.ComboBox138.Items.Clear()
        tarifas.ComboBox138.Items.Add("Seleccionar Familia")

        tarifas.ComboBox139.Items.Clear()
        tarifas.ComboBox139.Items.Add("Seleccionar Familia")

        tarifas.ComboBox140.Items.Clear()
        tarifas.ComboBox140.Items.Add("Seleccionar Familia")

        tarifas.ComboBox141.Items.Clear()
        tarifas.ComboBox141.Items.Add("Seleccionar Familia")

        tarifas.ComboBox142.Items.Clear()
        tarifas.ComboBox142.Items.Add("Seleccionar Familia")

        tarifas.ComboBox143.Items.Clear()
        tarifas.ComboBox143.Items.Add("Seleccionar Familia")

        tarifas.ComboBox144.Items.Clear()
        tarifas.ComboBox144.Items.Add("Seleccionar Familia")
        ' Fourth run (169–192) starts directly after 144.
        tarifas.ComboBox169.Items.Clear()
        ' 169 = 121 + 48 = 25 + 3 × 48, the first box of run four. The first box of run k is 25 +
        ' 48 × (k − 1) for k from 1 to 8, which gives 25, 73, 121, 169, 217, 265, 313 and 361.
        tarifas.ComboBox169.Items.Add("Seleccionar Familia")

        tarifas.ComboBox170.Items.Clear()
        tarifas.ComboBox170.Items.Add("Seleccionar Familia")

        tarifas.ComboBox171.Items.Clear()
        tarifas.ComboBox171.Items.Add("Seleccionar Familia")

        tarifas.ComboBox172.Items.Clear()
        tarifas.ComboBox172.Items.Add("Seleccionar Familia")

        tarifas.ComboBox173.Items.Clear()
        tarifas.ComboBox173.Items.Add("Seleccionar Familia")

        ' ComboBox174 is position 5 of run four (174 − 169). Subtracting 144 (3 × 48) gives its
        ' first-run counterpart, ComboBox30.
        tarifas.ComboBox174.Items.Clear()
        tarifas.ComboBox174.Items.Add("Seleccionar Familia")

        tarifas.ComboBox175.Items.Clear()
        tarifas.ComboBox175.Items.Add("Seleccionar Familia")

        tarifas.ComboBox176.Items.Clear()
        tarifas.ComboBox176.Items.Add("Seleccionar Familia")

        tarifas.ComboBox177.Items.Clear()
        tarifas.ComboBox177.Items.Add("Seleccionar Familia")

        tarifas.ComboBox178.Items.Clear()
        tarifas.ComboBox178.Items.Add("Seleccionar Familia")

        tarifas.ComboBox179.Items.Clear()
        tarifas.ComboBox179.Items.Add("Seleccionar Familia")

        tarifas.ComboBox180.Items.Clear()
        tarifas.ComboBox180.Items.Add("Seleccionar Familia")

        tarifas.ComboBox181.Items.Clear()
        tarifas.ComboBox181.Items.Add("Seleccionar Familia")

        tarifas.ComboBox182.Items.Clear()
        tarifas.ComboBox182.Items.Add("Seleccionar Familia")

        tarifas.ComboBox183.Items.Clear()
        tarifas.ComboBox183.Items.Add("Seleccionar Familia")

        tarifas.ComboBox184.Items.Clear()
        tarifas.ComboBox184.Items.Add("Seleccionar Familia")

        tarifas.ComboBox185.Items.Clear()
        tarifas.ComboBox185.Items.Add("Seleccionar Familia")

        tarifas.ComboBox186.Items.Clear()
        tarifas.ComboBox186.Items.Add("Seleccionar Familia")
        ' No blank line separates the pairs for 186 and 187, but they are two separate boxes, each
        ' with its own Clear and placeholder Add like every other pair. The same holds for
        ' 224/225, 282/283 and 378/379 further down.
        tarifas.ComboBox187.Items.Clear()
        tarifas.ComboBox187.Items.Add("Seleccionar Familia")

        tarifas.ComboBox188.Items.Clear()
        tarifas.ComboBox188.Items.Add("Seleccionar Familia")

        tarifas.ComboBox189.Items.Clear()
        tarifas.ComboBox189.Items.Add("Seleccionar Familia")

        tarifas.ComboBox190.Items.Clear()
        tarifas.ComboBox190.Items.Add("Seleccionar Familia")

        tarifas.ComboBox191.Items.Clear()
        tarifas.ComboBox191.Items.Add("Seleccionar Familia")

        tarifas.ComboBox192.Items.Clear()
        tarifas.ComboBox192.Items.Add("Seleccionar Familia")
        ' Fifth run (217–240) starts directly after 192.
        tarifas.ComboBox217.Items.Clear()
        ' 217 = 169 + 48. At this point four runs, 96 boxes, have been reset. This run and the
        ' three after it reset the other 96.
        tarifas.ComboBox217.Items.Add("Seleccionar Familia")

        tarifas.ComboBox218.Items.Clear()
        tarifas.ComboBox218.Items.Add("Seleccionar Familia")

        tarifas.ComboBox219.Items.Clear()
        tarifas.ComboBox219.Items.Add("Seleccionar Familia")

        tarifas.ComboBox220.Items.Clear()
        tarifas.ComboBox220.Items.Add("Seleccionar Familia")

        tarifas.ComboBox221.Items.Clear()
        tarifas.ComboBox221.Items.Add("Seleccionar Familia")

        tarifas.ComboBox222.Items.Clear()
        tarifas.ComboBox222.Items.Add("Seleccionar Familia")

        tarifas.ComboBox223.Items.Clear()
        tarifas.ComboBox223.Items.Add("Seleccionar Familia")

        tarifas.ComboBox224.Items.Clear()
        tarifas.ComboBox224.Items.Add("Seleccionar Familia")
        ' ComboBox225 is position 8 of run five (225 − 217); the same position in run one is
        ' ComboBox33.
        tarifas.ComboBox225.Items.Clear()
        tarifas.ComboBox225.Items.Add("Seleccionar Familia")

        tarifas.ComboBox226.Items.Clear()
        tarifas.ComboBox226.Items.Add("Seleccionar Familia")

        tarifas.ComboBox227.Items.Clear()
        tarifas.ComboBox227.Items.Add("Seleccionar Familia")

        tarifas.ComboBox228.Items.Clear()
        tarifas.ComboBox228.Items.Add("Seleccionar Familia")

        tarifas.ComboBox229.Items.Clear()
        tarifas.ComboBox229.Items.Add("Seleccionar Familia")

        tarifas.ComboBox230.Items.Clear()
        tarifas.ComboBox230.Items.Add("Seleccionar Familia")

        tarifas.ComboBox231.Items.Clear()
        tarifas.ComboBox231.Items.Add("Seleccionar Familia")

        tarifas.ComboBox232.Items.Clear()
        tarifas.ComboBox232.Items.Add("Seleccionar Familia")

        tarifas.ComboBox233.Items.Clear()
        tarifas.ComboBox233.Items.Add("Seleccionar Familia")

        tarifas.ComboBox234.Items.Clear()
        tarifas.ComboBox234.Items.Add("Seleccionar Familia")

        ' ComboBox235 is position 18 of run five and matches ComboBox43 in run one: 235 − 4 × 48 =
        ' 43.
        tarifas.ComboBox235.Items.Clear()
        tarifas.ComboBox235.Items.Add("Seleccionar Familia")

        tarifas.ComboBox236.Items.Clear()
        tarifas.ComboBox236.Items.Add("Seleccionar Familia")

        tarifas.ComboBox237.Items.Clear()
        tarifas.ComboBox237.Items.Add("Seleccionar Familia")

        tarifas.ComboBox238.Items.Clear()
        tarifas.ComboBox238.Items.Add("Seleccionar Familia")

        tarifas.ComboBox239.Items.Clear()
        tarifas.ComboBox239.Items.Add("Seleccionar Familia")

        tarifas.ComboBox240.Items.Clear()
        tarifas.ComboBox240.Items.Add("Seleccionar Familia")
        ' Sixth run (265–288) starts directly after 240.
        tarifas.ComboBox265.Items.Clear()
        ' 265 = 217 + 48, the first box of run six. When this run ends, 144 of the 192 boxes hold
        ' only the placeholder.
        tarifas.ComboBox265.Items.Add("Seleccionar Familia")

        tarifas.ComboBox266.Items.Clear()
        tarifas.ComboBox266.Items.Add("Seleccionar Familia")

        tarifas.ComboBox267.Items.Clear()
        tarifas.ComboBox267.Items.Add("Seleccionar Familia")

        tarifas.ComboBox268.Items.Clear()
        tarifas.ComboBox268.Items.Add("Seleccionar Familia")

        tarifas.ComboBox269.Items.Clear()
        tarifas.ComboBox269.Items.Add("Seleccionar Familia")

        tarifas.ComboBox270.Items.Clear()
        tarifas.ComboBox270.Items.Add("Seleccionar Familia")

        tarifas.ComboBox271.Items.Clear()
        tarifas.ComboBox271.Items.Add("Seleccionar Familia")

        tarifas.ComboBox272.Items.Clear()
        tarifas.ComboBox272.Items.Add("Seleccionar Familia")

        tarifas.ComboBox273.Items.Clear()
        tarifas.ComboBox273.Items.Add("Seleccionar Familia")

        tarifas.ComboBox274.Items.Clear()
        tarifas.ComboBox274.Items.Add("Seleccionar Familia")

        tarifas.ComboBox275.Items.Clear()
        tarifas.ComboBox275.Items.Add("Seleccionar Familia")

        tarifas.ComboBox276.Items.Clear()
        tarifas.ComboBox276.Items.Add("Seleccionar Familia")

        tarifas.ComboBox277.Items.Clear()
        tarifas.ComboBox277.Items.Add("Seleccionar Familia")

        tarifas.ComboBox278.Items.Clear()
        tarifas.ComboBox278.Items.Add("Seleccionar Familia")

        tarifas.ComboBox279.Items.Clear()
        tarifas.ComboBox279.Items.Add("Seleccionar Familia")

        tarifas.ComboBox279.Items.Clear()
        tarifas.ComboBox279.Items.Add("Seleccionar Familia")

        tarifas.ComboBox280.Items.Clear()
        tarifas.ComboBox280.Items.Add("Seleccionar Familia")

        tarifas.ComboBox281.Items.Clear()
        tarifas.ComboBox281.Items.Add("Seleccionar Familia")

        tarifas.ComboBox282.Items.Clear()
        tarifas.ComboBox282.Items.Add("Seleccionar Familia")
        ' Positions in run six line up with run one by subtracting 240 (5 × 48), so ComboBox283
        ' here matches ComboBox43.
        tarifas.ComboBox283.Items.Clear()
        tarifas.ComboBox283.Items.Add("Seleccionar Familia")

        tarifas.ComboBox284.Items.Clear()
        tarifas.ComboBox284.Items.Add("Seleccionar Familia")

        tarifas.ComboBox285.Items.Clear()
        tarifas.ComboBox285.Items.Add("Seleccionar Familia")

        tarifas.ComboBox286.Items.Clear()
        tarifas.ComboBox286.Items.Add("Seleccionar Familia")

        tarifas.ComboBox287.Items.Clear()
        tarifas.ComboBox287.Items.Add("Seleccionar Familia")

        tarifas.ComboBox288.Items.Clear()
        tarifas.ComboBox288.Items.Add("Seleccionar Familia")
        ' Seventh run (313–336) starts directly after 288.
        tarifas.ComboBox313.Items.Clear()
        ' 313 = 265 + 48. Seven runs of 24 make 168 boxes reset by the end of this run.
        tarifas.ComboBox313.Items.Add("Seleccionar Familia")

        tarifas.ComboBox314.Items.Clear()
        tarifas.ComboBox314.Items.Add("Seleccionar Familia")

        tarifas.ComboBox315.Items.Clear()
        tarifas.ComboBox315.Items.Add("Seleccionar Familia")

        tarifas.ComboBox316.Items.Clear()
        tarifas.ComboBox316.Items.Add("Seleccionar Familia")

        tarifas.ComboBox317.Items.Clear()
        tarifas.ComboBox317.Items.Add("Seleccionar Familia")

        tarifas.ComboBox318.Items.Clear()
        tarifas.ComboBox318.Items.Add("Seleccionar Familia")

        tarifas.ComboBox319.Items.Clear()
        tarifas.ComboBox319.Items.Add("Seleccionar Familia")

        tarifas.ComboBox320.Items.Clear()
        tarifas.ComboBox320.Items.Add("Seleccionar Familia")

        tarifas.ComboBox321.Items.Clear()
        tarifas.ComboBox321.Items.Add("Seleccionar Familia")

        tarifas.ComboBox322.Items.Clear()
        tarifas.ComboBox322.Items.Add("Seleccionar Familia")

        tarifas.ComboBox323.Items.Clear()
        tarifas.ComboBox323.Items.Add("Seleccionar Familia")

        tarifas.ComboBox324.Items.Clear()
        tarifas.ComboBox324.Items.Add("Seleccionar Familia")

        ' ComboBox325 is position 12 of run seven (325 − 313). It lines up with ComboBox133 in run
        ' three and ComboBox373 in run eight.
        tarifas.ComboBox325.Items.Clear()
        tarifas.ComboBox325.Items.Add("Seleccionar Familia")

        tarifas.ComboBox326.Items.Clear()
        tarifas.ComboBox326.Items.Add("Seleccionar Familia")

        tarifas.ComboBox327.Items.Clear()
        tarifas.ComboBox327.Items.Add("Seleccionar Familia")

        tarifas.ComboBox328.Items.Clear()
        tarifas.ComboBox328.Items.Add("Seleccionar Familia")

        tarifas.ComboBox329.Items.Clear()
        tarifas.ComboBox329.Items.Add("Seleccionar Familia")

        tarifas.ComboBox330.Items.Clear()
        tarifas.ComboBox330.Items.Add("Seleccionar Familia")

        tarifas.ComboBox331.Items.Clear()
        tarifas.ComboBox331.Items.Add("Seleccionar Familia")

        ' ComboBox332 is position 19 of run seven; 332 − 6 × 48 = 44 gives its first-run
        ' counterpart.
        tarifas.ComboBox332.Items.Clear()
        tarifas.ComboBox332.Items.Add("Seleccionar Familia")

        tarifas.ComboBox333.Items.Clear()
        tarifas.ComboBox333.Items.Add("Seleccionar Familia")

        tarifas.ComboBox334.Items.Clear()
        tarifas.ComboBox334.Items.Add("Seleccionar Familia")

        tarifas.ComboBox335.Items.Clear()
        tarifas.ComboBox335.Items.Add("Seleccionar Familia")

        tarifas.ComboBox336.Items.Clear()
        tarifas.ComboBox336.Items.Add("Seleccionar Familia")
        ' Eighth run (361–384) starts directly after 336.
        tarifas.ComboBox361.Items.Clear()
        ' 361 = 313 + 48 = 25 + 7 × 48, the start of the last run. Its last box is 361 + 23 = 384,
        ' the highest box number this method touches.
        tarifas.ComboBox361.Items.Add("Seleccionar Familia")

        tarifas.ComboBox362.Items.Clear()
        tarifas.ComboBox362.Items.Add("Seleccionar Familia")

        tarifas.ComboBox363.Items.Clear()
        tarifas.ComboBox363.Items.Add("Seleccionar Familia")

        tarifas.ComboBox364.Items.Clear()
        tarifas.ComboBox364.Items.Add("Seleccionar Familia")

        tarifas.ComboBox365.Items.Clear()
        tarifas.ComboBox365.Items.Add("Seleccionar Familia")

        tarifas.ComboBox366.Items.Clear()
        tarifas.ComboBox366.Items.Add("Seleccionar Familia")

        tarifas.ComboBox367.Items.Clear()
        tarifas.ComboBox367.Items.Add("Seleccionar Familia")

        tarifas.ComboBox368.Items.Clear()
        tarifas.ComboBox368.Items.Add("Seleccionar Familia")

        tarifas.ComboBox369.Items.Clear()
        tarifas.ComboBox369.Items.Add("Seleccionar Familia")

        tarifas.ComboBox370.Items.Clear()
        tarifas.ComboBox370.Items.Add("Seleccionar Familia")

        tarifas.ComboBox371.Items.Clear()
        tarifas.ComboBox371.Items.Add("Seleccionar Familia")

        tarifas.ComboBox372.Items.Clear()
        tarifas.ComboBox372.Items.Add("Seleccionar Familia")

        tarifas.ComboBox373.Items.Clear()
        tarifas.ComboBox373.Items.Add("Seleccionar Familia")

        tarifas.ComboBox374.Items.Clear()
        tarifas.ComboBox374.Items.Add("Seleccionar Familia")

        ' ComboBox375 is position 14 of run eight (375 − 361); 375 − 7 × 48 = 39 is the matching
        ' box in run one.
        tarifas.ComboBox375.Items.Clear()
        tarifas.ComboBox375.Items.Add("Seleccionar Familia")

        tarifas.ComboBox376.Items.Clear()
        tarifas.ComboBox376.Items.Add("Seleccionar Familia")

        tarifas.ComboBox377.Items.Clear()
        tarifas.ComboBox377.Items.Add("Seleccionar Familia")

        tarifas.ComboBox378.Items.Clear()
        tarifas.ComboBox378.Items.Add("Seleccionar Familia")
        ' ComboBox379 is position 18 of run eight, the same position as ComboBox91 in run two (91
        ' + 6 × 48 = 379).
        tarifas.ComboBox379.Items.Clear()
        tarifas.ComboBox379.Items.Add("Seleccionar Familia")

        tarifas.ComboBox380.Items.Clear()
        tarifas.ComboBox380.Items.Add("Seleccionar Familia")

        tarifas.ComboBox381.Items.Clear()
        tarifas.ComboBox381.Items.Add("Seleccionar Familia")

        tarifas.ComboBox382.Items.Clear()
        tarifas.ComboBox382.Items.Add("Seleccionar Familia")

        tarifas.ComboBox383.Items.Clear()
        tarifas.ComboBox383.Items.Add("Seleccionar Familia")

        tarifas.ComboBox384.Items.Clear()
        ' After this point every box holds exactly one item, the placeholder, until the Read loop
        ' adds the families.
        tarifas.ComboBox384.Items.Add("Seleccionar Familia")

        ' Open fails on a connection that is already open, so it is closed first. This also
        ' recovers a connection left open by an earlier call that stopped partway.
        If Not dbCon Is Nothing Then
            ' Calling Close on a connection that is not open raises no error in ADO.NET. If dbCon
            ' was never opened, this line therefore does nothing.
            dbCon.Close()
        End If
        ' dbCon must already be assigned and have its connection string set before this method
        ' runs. The Nothing check above guards only the Close.
        dbCon.Open()

        ' The command is built on the shared dbCon rather than a connection of its own. It is only
        ' valid while dbCon stays open, up to the Close below.
        Dim cmdAux As MySqlCommand
        ' A command created with no arguments has neither SQL text nor a connection. Both are
        ' assigned below, and ExecuteReader needs both in place before it runs.
        cmdAux = New MySqlCommand

        ' Tying the command to dbCon makes the query run on the connection opened just above. The
        ' Open could come after this assignment without changing anything, but it must happen
        ' before ExecuteReader is called.
        cmdAux.Connection = dbCon
        ' SELECT * is used, but only the "id" and "descripcion" columns are read. Both must exist
        ' under exactly these names, or the indexer in the loop throws. There is no ORDER BY, so
        ' the entries follow whatever order the server returns the rows in.
        cmdAux.CommandText = "SELECT * FROM familias"
        ' CommandType.Text is also the default for a new command. It tells the provider to send
        ' CommandText as an SQL statement rather than as the name of a stored procedure.
        cmdAux.CommandType = CommandType.Text


        cmdAux.Connection = dbCon
        ' The reader is held through the IDataReader interface. Its name indexer returns Object,
        ' and the & operator in the loop turns each value into text, so an integer id of 12
        ' becomes "12" with no explicit conversion.
        Dim milector As IDataReader
        ' There is no Try block. If Open, ExecuteReader or Read throws, the boxes keep the
        ' placeholder plus any rows already added, no SelectedIndex is set, and dbCon stays open.
        ' The next call still works because of the Close before Open above.
        milector = cmdAux.ExecuteReader


        ' Each row is read once and then added to every box in the same order. Row n of the result
        ' therefore sits at index n in every box, because the placeholder holds index 0. With an
        ' empty table the loop body never runs and each box holds only the placeholder. Duplicate
        ' ids are not filtered and show up as separate entries.
        While milector.Read()

            ' Each item is a plain string, not the row. With id 7 and descripcion "Frutas" the
            ' entry reads "7 - Frutas", and the id survives only as the text before the first " -
            ' ".
            tarifas.ComboBox25.Items.Add(milector("id") & " - " & milector("descripcion"))

            ' Every Add in this loop reads both columns again by name, so each row costs 2 lookups
            ' per box. Over the 192 boxes that is 384 lookups per row, or 3840 for a table of 10
            ' families.
            tarifas.ComboBox26.Items.Add(milector("id") & " - " & milector("descripcion"))

            tarifas.ComboBox27.Items.Add(milector("id") & " - " & milector("descripcion"))

            tarifas.ComboBox28.Items.Add(milector("id") & " - " & milector("descripcion"))

            tarifas.ComboBox29.Items.Add(milector("id") & " - " & milector("descripcion"))

            ' The reader stays on the same row for the whole loop body, so ComboBox30 here gets
            ' the same text as ComboBox25 above. Only the next Read moves to another row.
            tarifas.ComboBox30.Items.Add(milector("id") & " - " & milector("descripcion"))

            tarifas.ComboBox31.Items.Add(milector("id") & " - " & milector("descripcion"))

            tarifas.ComboBox32.Items.Add(milector("id") & " - " & milector("descripcion"))

            tarifas.ComboBox33.Items.Add(milector("id") & " - " & milector("descripcion"))

            tarifas.ComboBox34.Items.Add(milector("id") & " - " & milector("descripcion"))

            tarifas.ComboBox35.Items.Add(milector("id") & " - " & milector("descripcion"))

            tarifas.ComboBox36.Items.Add(milector("id") & " - " & milector("descripcion"))

            ' With 3 rows in the table, the loop body runs 3 times and ComboBox37 ends with 4
            ' items: the placeholder at index 0 and the rows at indexes 1, 2 and 3.
            tarifas.ComboBox37.Items.Add(milector("id") & " - " & milector("descripcion"))

            tarifas.ComboBox38.Items.Add(milector("id") & " - " & milector("descripcion"))

            tarifas.ComboBox39.Items.Add(milector("id") & " - " & milector("descripcion"))

            tarifas.ComboBox40.Items.Add(milector("id") & " - " & milector("descripcion"))

            tarifas.ComboBox41.Items.Add(milector("id") & " - " & milector("descripcion"))

            tarifas.ComboBox42.Items.Add(milector("id") & " - " & milector("descripcion"))

            tarifas.ComboBox43.Items.Add(milector("id") & " - " & milector("descripcion"))

            ' A descripcion that itself contains " - " still leaves the id recoverable. Id 12 with
            ' "Pan - integral" gives "12 - Pan - integral", and the text before the first " - " is
            ' still "12".
            tarifas.ComboBox44.Items.Add(milector("id") & " - " & milector("descripcion"))

            tarifas.ComboBox45.Items.Add(milector("id") & " - " & milector("descripcion"))

            tarifas.ComboBox46.Items.Add(milector("id") & " - " & milector("descripcion"))

            tarifas.ComboBox47.Items.Add(milector("id") & " - " & milector("descripcion"))

            tarifas.ComboBox48.Items.Add(milector("id") & " - " & milector("descripcion"))

            ' The second run of boxes (73–96) starts here. The order of the boxes in this loop
            ' does not matter, but the set must match the clear block above.
            tarifas.ComboBox73.Items.Add(milector("id") & " - " & milector("descripcion"))

            ' If a box were listed in this loop but not in the clear block, it would never be
            ' emptied. Its list would keep the entries from the previous call and gain another
            ' copy of every family on each call.
            tarifas.ComboBox74.Items.Add(milector("id") & " - " & milector("descripcion"))

            tarifas.ComboBox75.Items.Add(milector("id") & " - " & milector("descripcion"))

            tarifas.ComboBox76.Items.Add(milector("id") & " - " & milector("descripcion"))

            tarifas.ComboBox77.Items.Add(milector("id") & " - " & milector("descripcion"))

            tarifas.ComboBox78.Items.Add(milector("id") & " - " & milector("descripcion"))

            tarifas.ComboBox79.Items.Add(milector("id") & " - " & milector("descripcion"))

            tarifas.ComboBox80.Items.Add(milector("id") & " - " & milector("descripcion"))

            tarifas.ComboBox81.Items.Add(milector("id") & " - " & milector("descripcion"))

            tarifas.ComboBox82.Items.Add(milector("id") & " - " & milector("descripcion"))

            tarifas.ComboBox83.Items.Add(milector("id") & " - " & milector("descripcion"))

            tarifas.ComboBox84.Items.Add(milector("id") & " - " & milector("descripcion"))

            ' Nothing in the loop filters or counts rows, so each box gets exactly one entry per
            ' row the query returns, and no upper limit is applied here.
            tarifas.ComboBox85.Items.Add(milector("id") & " - " & milector("descripcion"))

            tarifas.ComboBox86.Items.Add(milector("id") & " - " & milector("descripcion"))

            tarifas.ComboBox87.Items.Add(milector("id") & " - " & milector("descripcion"))

            tarifas.ComboBox88.Items.Add(milector("id") & " - " & milector("descripcion"))

            tarifas.ComboBox89.Items.Add(milector("id") & " - " & milector("descripcion"))

            tarifas.ComboBox90.Items.Add(milector("id") & " - " & milector("descripcion"))

            tarifas.ComboBox91.Items.Add(milector("id") & " - " & milector("descripcion"))

            tarifas.ComboBox92.Items.Add(milector("id") & " - " & milector("descripcion"))

            tarifas.ComboBox93.Items.Add(milector("id") & " - " & milector("descripcion"))

            tarifas.ComboBox94.Items.Add(milector("id") & " - " & milector("descripcion"))

            tarifas.ComboBox95.Items.Add(milector("id") & " - " & milector("descripcion"))

            tarifas.ComboBox96.Items.Add(milector("id") & " - " & milector("descripcion"))

            ' Third run (121–144). As in each run, the 24 box numbers before it are skipped.
            tarifas.ComboBox121.Items.Add(milector("id") & " - " & milector("descripcion"))

            ' If an Add throws partway through a row, the boxes earlier in this loop hold that row
            ' and the later ones do not. Item counts across boxes can then differ by one.
            tarifas.ComboBox122.Items.Add(milector("id") & " - " & milector("descripcion"))

            tarifas.ComboBox123.Items.Add(milector("id") & " - " & milector("descripcion"))

            tarifas.ComboBox124.Items.Add(milector("id") & " - " & milector("descripcion"))

            tarifas.ComboBox125.Items.Add(milector("id") & " - " & milector("descripcion"))

            tarifas.ComboBox126.Items.Add(milector("id") & " - " & milector("descripcion"))

            tarifas.ComboBox127.Items.Add(milector("id") & " - " & milector("descripcion"))

            tarifas.ComboBox128.Items.Add(milector("id") & " - " & milector("descripcion"))

            tarifas.ComboBox129.Items.Add(milector("id") & " - " & milector("descripcion"))

            tarifas.ComboBox130.Items.Add(milector("id") & " - " & milector("descripcion"))

            tarifas.ComboBox131.Items.Add(milector("id") & " - " & milector("descripcion"))

            tarifas.ComboBox132.Items.Add(milector("id") & " - " & milector("descripcion"))

            tarifas.ComboBox133.Items.Add(milector("id") & " - " & milector("descripcion"))

            tarifas.ComboBox134.Items.Add(milector("id") & " - " & milector("descripcion"))

            ' Each Add appends to the end of the box's list; nothing is inserted. An entry's index
            ' is therefore fixed by how many rows came before it.
            tarifas.ComboBox135.Items.Add(milector("id") & " - " & milector("descripcion"))

            tarifas.ComboBox136.Items.Add(milector("id") & " - " & milector("descripcion"))

            tarifas.ComboBox137.Items.Add(milector("id") & " - " & milector("descripcion"))

            tarifas.ComboBox138.Items.Add(milector("id") & " - " & milector("descripcion"))

            tarifas.ComboBox139.Items.Add(milector("id") & " - " & milector("descripcion"))

            tarifas.ComboBox140.Items.Add(milector("id") & " - " & milector("descripcion"))

            tarifas.ComboBox141.Items.Add(milector("id") & " - " & milector("descripcion"))

            tarifas.ComboBox142.Items.Add(milector("id") & " - " & milector("descripcion"))

            tarifas.ComboBox143.Items.Add(milector("id") & " - " & milector("descripcion"))

            tarifas.ComboBox144.Items.Add(milector("id") & " - " & milector("descripcion"))
            ' Fourth run (169–192) follows straight after 144.
            tarifas.ComboBox169.Items.Add(milector("id") & " - " & milector("descripcion"))

            ' Run four in the loop, 169 to 192. Every box receives rows in the same sequence, so a
            ' family sits at the same index in ComboBox169 as in ComboBox25. An index chosen in
            ' one box names the same family in any other box filled by the same call.
            tarifas.ComboBox170.Items.Add(milector("id") & " - " & milector("descripcion"))

            tarifas.ComboBox171.Items.Add(milector("id") & " - " & milector("descripcion"))

            tarifas.ComboBox172.Items.Add(milector("id") & " - " & milector("descripcion"))

            tarifas.ComboBox173.Items.Add(milector("id") & " - " & milector("descripcion"))

            tarifas.ComboBox174.Items.Add(milector("id") & " - " & milector("descripcion"))

            tarifas.ComboBox175.Items.Add(milector("id") & " - " & milector("descripcion"))

            tarifas.ComboBox176.Items.Add(milector("id") & " - " & milector("descripcion"))

            tarifas.ComboBox177.Items.Add(milector("id") & " - " & milector("descripcion"))

            tarifas.ComboBox178.Items.Add(milector("id") & " - " & milector("descripcion"))

            tarifas.ComboBox179.Items.Add(milector("id") & " - " & milector("descripcion"))

            tarifas.ComboBox180.Items.Add(milector("id") & " - " & milector("descripcion"))

            tarifas.ComboBox181.Items.Add(milector("id") & " - " & milector("descripcion"))

            tarifas.ComboBox182.Items.Add(milector("id") & " - " & milector("descripcion"))

            tarifas.ComboBox183.Items.Add(milector("id") & " - " & milector("descripcion"))

            tarifas.ComboBox184.Items.Add(milector("id") & " - " & milector("descripcion"))

            tarifas.ComboBox185.Items.Add(milector("id") & " - " & milector("descripcion"))

            tarifas.ComboBox186.Items.Add(milector("id") & " - " & milector("descripcion"))
            tarifas.ComboBox187.Items.Add(milector("id") & " - " & milector("descripcion"))

            tarifas.ComboBox188.Items.Add(milector("id") & " - " & milector("descripcion"))

            tarifas.ComboBox189.Items.Add(milector("id") & " - " & milector("descripcion"))

            tarifas.ComboBox190.Items.Add(milector("id") & " - " & milector("descripcion"))

            tarifas.ComboBox191.Items.Add(milector("id") & " - " & milector("descripcion"))

            tarifas.ComboBox192.Items.Add(milector("id") & " - " & milector("descripcion"))
            ' Fifth run (217–240).
            tarifas.ComboBox217.Items.Add(milector("id") & " - " & milector("descripcion"))

            ' The query sets no order, so the row order may differ between calls. An index saved
            ' before a repeat call can point to a different family afterwards, while the id text
            ' before " - " stays with its family.
            tarifas.ComboBox218.Items.Add(milector("id") & " - " & milector("descripcion"))

            tarifas.ComboBox219.Items.Add(milector("id") & " - " & milector("descripcion"))

            tarifas.ComboBox220.Items.Add(milector("id") & " - " & milector("descripcion"))

            tarifas.ComboBox221.Items.Add(milector("id") & " - " & milector("descripcion"))

            tarifas.ComboBox222.Items.Add(milector("id") & " - " & milector("descripcion"))

            tarifas.ComboBox223.Items.Add(milector("id") & " - " & milector("descripcion"))

            tarifas.ComboBox224.Items.Add(milector("id") & " - " & milector("descripcion"))
            tarifas.ComboBox225.Items.Add(milector("id") & " - " & milector("descripcion"))

            tarifas.ComboBox226.Items.Add(milector("id") & " - " & milector("descripcion"))

            tarifas.ComboBox227.Items.Add(milector("id") & " - " & milector("descripcion"))

            tarifas.ComboBox228.Items.Add(milector("id") & " - " & milector("descripcion"))

            tarifas.ComboBox229.Items.Add(milector("id") & " - " & milector("descripcion"))

            tarifas.ComboBox230.Items.Add(milector("id") & " - " & milector("descripcion"))

            tarifas.ComboBox231.Items.Add(milector("id") & " - " & milector("descripcion"))

            ' The id and descripcion values are added as read. Nothing here trims them or changes
            ' their case, so spaces stored in descripcion appear in the entry exactly as stored.
            tarifas.ComboBox232.Items.Add(milector("id") & " - " & milector("descripcion"))

            tarifas.ComboBox233.Items.Add(milector("id") & " - " & milector("descripcion"))

            tarifas.ComboBox234.Items.Add(milector("id") & " - " & milector("descripcion"))

            tarifas.ComboBox235.Items.Add(milector("id") & " - " & milector("descripcion"))

            tarifas.ComboBox236.Items.Add(milector("id") & " - " & milector("descripcion"))

            tarifas.ComboBox237.Items.Add(milector("id") & " - " & milector("descripcion"))

            tarifas.ComboBox238.Items.Add(milector("id") & " - " & milector("descripcion"))

            tarifas.ComboBox239.Items.Add(milector("id") & " - " & milector("descripcion"))

            tarifas.ComboBox240.Items.Add(milector("id") & " - " & milector("descripcion"))
            ' Sixth run (265–288).
            tarifas.ComboBox265.Items.Add(milector("id") & " - " & milector("descripcion"))

            ' With 10 families the loop adds 10 × 192 = 1920 entries. Together with the 192
            ' placeholders, the boxes hold 2112 items between them when the method returns.
            tarifas.ComboBox266.Items.Add(milector("id") & " - " & milector("descripcion"))

            tarifas.ComboBox267.Items.Add(milector("id") & " - " & milector("descripcion"))

            tarifas.ComboBox268.Items.Add(milector("id") & " - " & milector("descripcion"))

            tarifas.ComboBox269.Items.Add(milector("id") & " - " & milector("descripcion"))

            tarifas.ComboBox270.Items.Add(milector("id") & " - " & milector("descripcion"))

            tarifas.ComboBox271.Items.Add(milector("id") & " - " & milector("descripcion"))

            tarifas.ComboBox272.Items.Add(milector("id") & " - " & milector("descripcion"))

            tarifas.ComboBox273.Items.Add(milector("id") & " - " & milector("descripcion"))

            tarifas.ComboBox274.Items.Add(milector("id") & " - " & milector("descripcion"))

            tarifas.ComboBox275.Items.Add(milector("id") & " - " & milector("descripcion"))

            tarifas.ComboBox276.Items.Add(milector("id") & " - " & milector("descripcion"))

            tarifas.ComboBox277.Items.Add(milector("id") & " - " & milector("descripcion"))

            tarifas.ComboBox278.Items.Add(milector("id") & " - " & milector("descripcion"))

            tarifas.ComboBox279.Items.Add(milector("id") & " - " & milector("descripcion"))

            tarifas.ComboBox280.Items.Add(milector("id") & " - " & milector("descripcion"))

            tarifas.ComboBox281.Items.Add(milector("id") & " - " & milector("descripcion"))

            tarifas.ComboBox282.Items.Add(milector("id") & " - " & milector("descripcion"))

            tarifas.ComboBox283.Items.Add(milector("id") & " - " & milector("descripcion"))

            tarifas.ComboBox284.Items.Add(milector("id") & " - " & milector("descripcion"))

            tarifas.ComboBox285.Items.Add(milector("id") & " - " & milector("descripcion"))

            tarifas.ComboBox286.Items.Add(milector("id") & " - " & milector("descripcion"))

            tarifas.ComboBox287.Items.Add(milector("id") & " - " & milector("descripcion"))

            tarifas.ComboBox288.Items.Add(milector("id") & " - " & milector("descripcion"))
            ' Seventh run (313–336).
            tarifas.ComboBox313.Items.Add(milector("id") & " - " & milector("descripcion"))

            ' The first Read moves from before the first row onto it, and Read returns False once
            ' the last row has been passed, which ends the While. No row is skipped and none is
            ' read twice.
            tarifas.ComboBox314.Items.Add(milector("id") & " - " & milector("descripcion"))

            tarifas.ComboBox315.Items.Add(milector("id") & " - " & milector("descripcion"))

            tarifas.ComboBox316.Items.Add(milector("id") & " - " & milector("descripcion"))

            tarifas.ComboBox317.Items.Add(milector("id") & " - " & milector("descripcion"))

            tarifas.ComboBox318.Items.Add(milector("id") & " - " & milector("descripcion"))

            tarifas.ComboBox319.Items.Add(milector("id") & " - " & milector("descripcion"))

            tarifas.ComboBox320.Items.Add(milector("id") & " - " & milector("descripcion"))

            tarifas.ComboBox321.Items.Add(milector("id") & " - " & milector("descripcion"))

            tarifas.ComboBox322.Items.Add(milector("id") & " - " & milector("descripcion"))

            tarifas.ComboBox323.Items.Add(milector("id") & " - " & milector("descripcion"))

            tarifas.ComboBox324.Items.Add(milector("id") & " - " & milector("descripcion"))

            tarifas.ComboBox325.Items.Add(milector("id") & " - " & milector("descripcion"))

            tarifas.ComboBox326.Items.Add(milector("id") & " - " & milector("descripcion"))

            tarifas.ComboBox327.Items.Add(milector("id") & " - " & milector("descripcion"))

            tarifas.ComboBox328.Items.Add(milector("id") & " - " & milector("descripcion"))

            tarifas.ComboBox329.Items.Add(milector("id") & " - " & milector("descripcion"))

            tarifas.ComboBox330.Items.Add(milector("id") & " - " & milector("descripcion"))

            tarifas.ComboBox331.Items.Add(milector("id") & " - " & milector("descripcion"))

            tarifas.ComboBox332.Items.Add(milector("id") & " - " & milector("descripcion"))

            tarifas.ComboBox333.Items.Add(milector("id") & " - " & milector("descripcion"))

            tarifas.ComboBox334.Items.Add(milector("id") & " - " & milector("descripcion"))

            tarifas.ComboBox335.Items.Add(milector("id") & " - " & milector("descripcion"))

            tarifas.ComboBox336.Items.Add(milector("id") & " - " & milector("descripcion"))
            ' Eighth and last run (361–384).
            tarifas.ComboBox361.Items.Add(milector("id") & " - " & milector("descripcion"))

            ' Last run, 361 to 384. Adding a ninth run would take 24 new lines here, 48 in the
            ' clear block and 24 in the SelectedIndex block: 96 lines for one more run of boxes.
            tarifas.ComboBox362.Items.Add(milector("id") & " - " & milector("descripcion"))

            tarifas.ComboBox363.Items.Add(milector("id") & " - " & milector("descripcion"))

            tarifas.ComboBox364.Items.Add(milector("id") & " - " & milector("descripcion"))

            tarifas.ComboBox365.Items.Add(milector("id") & " - " & milector("descripcion"))

            tarifas.ComboBox366.Items.Add(milector("id") & " - " & milector("descripcion"))

            tarifas.ComboBox367.Items.Add(milector("id") & " - " & milector("descripcion"))

            tarifas.ComboBox368.Items.Add(milector("id") & " - " & milector("descripcion"))

            tarifas.ComboBox369.Items.Add(milector("id") & " - " & milector("descripcion"))

            tarifas.ComboBox370.Items.Add(milector("id") & " - " & milector("descripcion"))

            tarifas.ComboBox371.Items.Add(milector("id") & " - " & milector("descripcion"))

            tarifas.ComboBox372.Items.Add(milector("id") & " - " & milector("descripcion"))

            tarifas.ComboBox373.Items.Add(milector("id") & " - " & milector("descripcion"))

            tarifas.ComboBox374.Items.Add(milector("id") & " - " & milector("descripcion"))

            tarifas.ComboBox375.Items.Add(milector("id") & " - " & milector("descripcion"))

            tarifas.ComboBox376.Items.Add(milector("id") & " - " & milector("descripcion"))
            tarifas.ComboBox377.Items.Add(milector("id") & " - " & milector("descripcion"))

            tarifas.ComboBox378.Items.Add(milector("id") & " - " & milector("descripcion"))

            tarifas.ComboBox379.Items.Add(milector("id") & " - " & milector("descripcion"))

            tarifas.ComboBox380.Items.Add(milector("id") & " - " & milector("descripcion"))

            tarifas.ComboBox381.Items.Add(milector("id") & " - " & milector("descripcion"))

            tarifas.ComboBox382.Items.Add(milector("id") & " - " & milector("descripcion"))

            ' ComboBox383 is position 22 of run eight (383 − 361); the same position in run one is
            ' ComboBox47.
            tarifas.ComboBox383.Items.Add(milector("id") & " - " & milector("descripcion"))

            ' Last box in the list. A new box needs a line here as well as its clear/placeholder
            ' lines and its SelectedIndex line.
            tarifas.ComboBox384.Items.Add(milector("id") & " - " & milector("descripcion"))

        End While

        ' The connection is closed before any selection is set. Any SelectedIndexChanged handler
        ' fired below that needs the database must open dbCon itself.
        dbCon.Close()

        ' Index 0 is always the placeholder, so every box starts on "Seleccionar Familia" whatever
        ' the table holds. Clear reset each box to -1, so this assignment changes the selection
        ' and raises SelectedIndexChanged for each box, one after another. Those handlers run with
        ' the full family list loaded and dbCon already closed.
        tarifas.ComboBox25.SelectedIndex = 0
        ' The boxes are selected one at a time in this order. A SelectedIndexChanged handler
        ' raised for ComboBox25 runs to completion before ComboBox26 is set. If that handler reads
        ' a later box it still finds SelectedIndex -1 there, while boxes set earlier already show
        ' 0.
        tarifas.ComboBox26.SelectedIndex = 0
        tarifas.ComboBox27.SelectedIndex = 0
        tarifas.ComboBox28.SelectedIndex = 0
        tarifas.ComboBox29.SelectedIndex = 0
        tarifas.ComboBox30.SelectedIndex = 0
        tarifas.ComboBox31.SelectedIndex = 0
        tarifas.ComboBox32.SelectedIndex = 0
        tarifas.ComboBox33.SelectedIndex = 0
        tarifas.ComboBox34.SelectedIndex = 0
        tarifas.ComboBox35.SelectedIndex = 0
        tarifas.ComboBox36.SelectedIndex = 0
        tarifas.ComboBox37.SelectedIndex = 0
        tarifas.ComboBox38.SelectedIndex = 0
        tarifas.ComboBox39.SelectedIndex = 0
        tarifas.ComboBox40.SelectedIndex = 0
        tarifas.ComboBox41.SelectedIndex = 0
        tarifas.ComboBox42.SelectedIndex = 0
        tarifas.ComboBox43.SelectedIndex = 0
        tarifas.ComboBox44.SelectedIndex = 0
        tarifas.ComboBox45.SelectedIndex = 0
        tarifas.ComboBox46.SelectedIndex = 0
        tarifas.ComboBox47.SelectedIndex = 0
        tarifas.ComboBox48.SelectedIndex = 0
        ' The selections for run two start at 73, the same first box as in the clear block and the
        ' loop, so the three lists line up run by run.
        tarifas.ComboBox73.SelectedIndex = 0
        tarifas.ComboBox74.SelectedIndex = 0
        tarifas.ComboBox75.SelectedIndex = 0
        tarifas.ComboBox76.SelectedIndex = 0
        tarifas.ComboBox77.SelectedIndex = 0
        tarifas.ComboBox78.SelectedIndex = 0
        tarifas.ComboBox79.SelectedIndex = 0
        tarifas.ComboBox80.SelectedIndex = 0
        tarifas.ComboBox81.SelectedIndex = 0
        tarifas.ComboBox82.SelectedIndex = 0
        tarifas.ComboBox83.SelectedIndex = 0
        tarifas.ComboBox84.SelectedIndex = 0
        tarifas.ComboBox85.SelectedIndex = 0
        tarifas.ComboBox86.SelectedIndex = 0
        tarifas.ComboBox87.SelectedIndex = 0
        tarifas.ComboBox88.SelectedIndex = 0
        tarifas.ComboBox89.SelectedIndex = 0
        tarifas.ComboBox90.SelectedIndex = 0
        tarifas.ComboBox91.SelectedIndex = 0
        tarifas.ComboBox92.SelectedIndex = 0
        tarifas.ComboBox93.SelectedIndex = 0
        tarifas.ComboBox94.SelectedIndex = 0
        tarifas.ComboBox95.SelectedIndex = 0
        tarifas.ComboBox96.SelectedIndex = 0
        tarifas.ComboBox90.SelectedIndex = 0
        ' From here the assignments follow the same eight runs as the blocks above. A box with no
        ' SelectedIndex line keeps -1 and shows blank text until the user picks an entry.
        tarifas.ComboBox121.SelectedIndex = 0
        tarifas.ComboBox122.SelectedIndex = 0
        tarifas.ComboBox123.SelectedIndex = 0
        tarifas.ComboBox124.SelectedIndex = 0
        tarifas.ComboBox125.SelectedIndex = 0
        tarifas.ComboBox126.SelectedIndex = 0
        tarifas.ComboBox127.SelectedIndex = 0
        tarifas.ComboBox128.SelectedIndex = 0
        tarifas.ComboBox129.SelectedIndex = 0
        tarifas.ComboBox130.SelectedIndex = 0
        tarifas.ComboBox131.SelectedIndex = 0
        tarifas.ComboBox132.SelectedIndex = 0
        tarifas.ComboBox133.SelectedIndex = 0
        tarifas.ComboBox134.SelectedIndex = 0
        tarifas.ComboBox135.SelectedIndex = 0
        tarifas.ComboBox136.SelectedIndex = 0
        tarifas.ComboBox137.SelectedIndex = 0
        tarifas.ComboBox138.SelectedIndex = 0
        tarifas.ComboBox139.SelectedIndex = 0
        tarifas.ComboBox140.SelectedIndex = 0
        tarifas.ComboBox141.SelectedIndex = 0
        tarifas.ComboBox142.SelectedIndex = 0
        tarifas.ComboBox143.SelectedIndex = 0
        tarifas.ComboBox144.SelectedIndex = 0
        ' Run four starts at 169. At this point 72 boxes have been set to the placeholder and 120
        ' still have nothing selected.
        tarifas.ComboBox169.SelectedIndex = 0
        tarifas.ComboBox170.SelectedIndex = 0
        tarifas.ComboBox171.SelectedIndex = 0
        tarifas.ComboBox172.SelectedIndex = 0
        tarifas.ComboBox173.SelectedIndex = 0
        tarifas.ComboBox174.SelectedIndex = 0
        tarifas.ComboBox175.SelectedIndex = 0
        tarifas.ComboBox176.SelectedIndex = 0
        tarifas.ComboBox177.SelectedIndex = 0
        tarifas.ComboBox178.SelectedIndex = 0
        tarifas.ComboBox179.SelectedIndex = 0
        tarifas.ComboBox180.SelectedIndex = 0
        tarifas.ComboBox181.SelectedIndex = 0
        tarifas.ComboBox182.SelectedIndex = 0
        tarifas.ComboBox183.SelectedIndex = 0
        tarifas.ComboBox184.SelectedIndex = 0
        tarifas.ComboBox185.SelectedIndex = 0
        tarifas.ComboBox186.SelectedIndex = 0
        tarifas.ComboBox187.SelectedIndex = 0
        tarifas.ComboBox188.SelectedIndex = 0
        tarifas.ComboBox189.SelectedIndex = 0
        tarifas.ComboBox190.SelectedIndex = 0
        tarifas.ComboBox191.SelectedIndex = 0
        tarifas.ComboBox192.SelectedIndex = 0
        ' Run five, from 217. After its last line, 120 boxes are on index 0 and 72 remain at -1.
        tarifas.ComboBox217.SelectedIndex = 0
        tarifas.ComboBox218.SelectedIndex = 0
        tarifas.ComboBox219.SelectedIndex = 0
        tarifas.ComboBox220.SelectedIndex = 0
        tarifas.ComboBox221.SelectedIndex = 0
        tarifas.ComboBox222.SelectedIndex = 0
        tarifas.ComboBox223.SelectedIndex = 0
        tarifas.ComboBox224.SelectedIndex = 0
        tarifas.ComboBox225.SelectedIndex = 0
        tarifas.ComboBox226.SelectedIndex = 0
        tarifas.ComboBox227.SelectedIndex = 0
        tarifas.ComboBox228.SelectedIndex = 0
        tarifas.ComboBox229.SelectedIndex = 0
        tarifas.ComboBox230.SelectedIndex = 0
        tarifas.ComboBox231.SelectedIndex = 0
        tarifas.ComboBox232.SelectedIndex = 0
        tarifas.ComboBox233.SelectedIndex = 0
        tarifas.ComboBox234.SelectedIndex = 0
        tarifas.ComboBox235.SelectedIndex = 0
        tarifas.ComboBox236.SelectedIndex = 0
        tarifas.ComboBox237.SelectedIndex = 0
        tarifas.ComboBox238.SelectedIndex = 0
        tarifas.ComboBox239.SelectedIndex = 0
        tarifas.ComboBox240.SelectedIndex = 0
        ' Run six, from 265. When its last box is set, 144 boxes are on the placeholder and 48 are
        ' still at -1.
        tarifas.ComboBox265.SelectedIndex = 0
        tarifas.ComboBox266.SelectedIndex = 0
        tarifas.ComboBox267.SelectedIndex = 0
        tarifas.ComboBox268.SelectedIndex = 0
        tarifas.ComboBox269.SelectedIndex = 0
        tarifas.ComboBox270.SelectedIndex = 0
        tarifas.ComboBox271.SelectedIndex = 0
        tarifas.ComboBox272.SelectedIndex = 0
        tarifas.ComboBox273.SelectedIndex = 0
        tarifas.ComboBox274.SelectedIndex = 0
        tarifas.ComboBox275.SelectedIndex = 0
        tarifas.ComboBox276.SelectedIndex = 0
        tarifas.ComboBox277.SelectedIndex = 0
        tarifas.ComboBox278.SelectedIndex = 0
        tarifas.ComboBox279.SelectedIndex = 0
        tarifas.ComboBox279.SelectedIndex = 0
        tarifas.ComboBox280.SelectedIndex = 0
        tarifas.ComboBox281.SelectedIndex = 0
        tarifas.ComboBox282.SelectedIndex = 0
        tarifas.ComboBox283.SelectedIndex = 0
        tarifas.ComboBox284.SelectedIndex = 0
        tarifas.ComboBox285.SelectedIndex = 0
        tarifas.ComboBox286.SelectedIndex = 0
        tarifas.ComboBox287.SelectedIndex = 0
        tarifas.ComboBox288.SelectedIndex = 0
        ' Run seven, from 313. If a handler raised in this block throws, the assignments after it
        ' do not run. Every later box stays at -1 while the earlier ones stay on 0.
        tarifas.ComboBox313.SelectedIndex = 0
        tarifas.ComboBox314.SelectedIndex = 0
        tarifas.ComboBox315.SelectedIndex = 0
        tarifas.ComboBox316.SelectedIndex = 0
        tarifas.ComboBox317.SelectedIndex = 0
        tarifas.ComboBox318.SelectedIndex = 0
        tarifas.ComboBox319.SelectedIndex = 0
        tarifas.ComboBox320.SelectedIndex = 0
        tarifas.ComboBox321.SelectedIndex = 0
        tarifas.ComboBox322.SelectedIndex = 0
        tarifas.ComboBox323.SelectedIndex = 0
        tarifas.ComboBox324.SelectedIndex = 0
        tarifas.ComboBox325.SelectedIndex = 0
        tarifas.ComboBox326.SelectedIndex = 0
        tarifas.ComboBox327.SelectedIndex = 0
        tarifas.ComboBox328.SelectedIndex = 0
        tarifas.ComboBox329.SelectedIndex = 0
        tarifas.ComboBox330.SelectedIndex = 0
        tarifas.ComboBox331.SelectedIndex = 0
        tarifas.ComboBox332.SelectedIndex = 0
        tarifas.ComboBox333.SelectedIndex = 0
        tarifas.ComboBox334.SelectedIndex = 0
        tarifas.ComboBox335.SelectedIndex = 0
        tarifas.ComboBox336.SelectedIndex = 0
        ' Run eight, from 361, the last 24 selections. After them all 192 boxes show the
        ' placeholder.
        tarifas.ComboBox361.SelectedIndex = 0
        tarifas.ComboBox362.SelectedIndex = 0
        tarifas.ComboBox363.SelectedIndex = 0
        tarifas.ComboBox364.SelectedIndex = 0
        tarifas.ComboBox365.SelectedIndex = 0
        tarifas.ComboBox366.SelectedIndex = 0
        tarifas.ComboBox367.SelectedIndex = 0
        tarifas.ComboBox368.SelectedIndex = 0
        tarifas.ComboBox369.SelectedIndex = 0
        tarifas.ComboBox370.SelectedIndex = 0
        tarifas.ComboBox371.SelectedIndex = 0
        tarifas.ComboBox372.SelectedIndex = 0
        tarifas.ComboBox373.SelectedIndex = 0
        tarifas.ComboBox374.SelectedIndex = 0
        tarifas.ComboBox375.SelectedIndex = 0
        tarifas.ComboBox376.SelectedIndex = 0
        tarifas.ComboBox377.SelectedIndex = 0
        tarifas.ComboBox378.SelectedIndex = 0
        tarifas.ComboBox379.SelectedIndex = 0
        tarifas.ComboBox380.SelectedIndex = 0
        tarifas.ComboBox381.SelectedIndex = 0
        tarifas.ComboBox382.SelectedIndex = 0
        ' The order of these lines is the order in which the handlers fire. Moving a line changes
        ' only when its box's handler runs relative to the others, not the box's final value of 0.
        tarifas.ComboBox383.SelectedIndex = 0
        ' The last box is set here. After the method returns, each listed box holds 1 + (row
        ' count) items with index 0 selected.
        tarifas.ComboBox384.SelectedIndex = 0
    End Sub

End Class
