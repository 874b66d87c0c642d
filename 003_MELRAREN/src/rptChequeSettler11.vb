Partial Friend Class rptChequeSettler11
    Inherits GrapeCity.ActiveReports.SectionReport

    ''' <summary>
    ''' The column labels come in two sets, ending in 1 and 2. Each set has description, invoice,
    ''' amount, GST, PST and total labels. The Footer-named labels further down repeat both sets.
    ''' </summary>
    Private lblDescription1 As GrapeCity.ActiveReports.SectionReportModel.Label
    ''' <summary>
    ''' None of the report controls declared in this class use WithEvents. A Handles clause
    ''' therefore cannot name any of them, so code that reacts to a control's events has to attach
    ''' its handler with AddHandler. The invoice label of this first set, lblInvoice1, is declared
    ''' further down beside invoice box 18, and lblPST1 sits below the PST boxes, so the first label
    ''' set is not grouped in one place.
    ''' </summary>
    Private lblAmount1 As GrapeCity.ActiveReports.SectionReportModel.Label
    ''' <summary>
    ''' The GST label for rows 1 to 18 has a twin named lblGST2 over rows 19 to 36 and a footer twin
    ''' named lblGSTFooter1. Renaming or removing it touches three names, not one.
    ''' </summary>
    Private lblGST1 As GrapeCity.ActiveReports.SectionReportModel.Label
    ''' <summary>
    ''' The total label for the first set is the last of the four first-set labels declared together
    ''' at the top. Its second-set partner, lblTotal2, is declared just before total box 19.
    ''' </summary>
    Private lblTotal1 As GrapeCity.ActiveReports.SectionReportModel.Label
    ''' <summary>
    ''' Each invoice-side column has boxes numbered 1 to 36 with no gaps: description, invoice,
    ''' amount, GST, PST and total. Code that finds a box by joining a column name and an index
    ''' depends on every number in that range existing in all six columns.
    ''' </summary>
    Private txtDescription1 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    ''' <summary>
    ''' The description column is split across three runs of declarations: 1 to 12 here, 13 to 18
    ''' further down, and 19 to 36 later still. Looking for the last description box therefore means
    ''' reading past this run.
    ''' </summary>
    Private txtDescription2 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    ''' <summary>
    ''' Box names carry no leading zeros. Joining "txtDescription" with CStr(3) gives
    ''' txtDescription3, but a zero-padded index such as "03" names no field at all.
    ''' </summary>
    Private txtDescription3 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private txtDescription4 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private txtDescription5 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private txtDescription6 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private txtDescription7 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private txtDescription8 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private txtDescription9 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private txtDescription10 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private txtDescription11 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private txtDescription12 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    ''' <summary>
    ''' Amount boxes 1 to 12 are declared in natural order, and 13 to 18 and 19 to 36 come in later
    ''' runs. The shared number, not the place of declaration, ties txtAmount5 to txtDescription5,
    ''' txtInvoice5, txtGST5, txtPST5 and txtTotal5 on the same row.
    ''' </summary>
    Private txtAmount1 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private txtAmount2 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private txtAmount3 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private txtAmount4 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private txtAmount5 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private txtAmount6 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private txtAmount7 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private txtAmount8 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private txtAmount9 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private txtAmount10 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private txtAmount11 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    ''' <summary>
    ''' Amount 12 ends this run, but the amount column is not complete until txtAmount13 to
    ''' txtAmount18 further down and txtAmount19 to txtAmount36 under lblAmount2.
    ''' </summary>
    Private txtAmount12 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    ''' <summary>
    ''' GST boxes are declared in the order 1, 10, 11, 12, 2 to 9, then 13 onward. The order does
    ''' not matter, but the full 1 to 36 range is present.
    ''' </summary>
    Private txtGST1 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    ''' <summary>
    ''' Because the numbers are not zero-padded, ordinal text sorting puts GST10, GST11 and GST12
    ''' ahead of GST2. That matches this declaration order. A loop that builds names from an Integer
    ''' index still reaches all twelve, for example "txtGST" &amp; 10 gives txtGST10.
    ''' </summary>
    Private txtGST10 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private txtGST11 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private txtGST12 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    ''' <summary>
    ''' GST 2 to 9 follow 10 to 12 here, so reading the declarations top to bottom is not the same
    ''' as walking rows 1 to 12 of the GST column.
    ''' </summary>
    Private txtGST2 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private txtGST3 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private txtGST4 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private txtGST5 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private txtGST6 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private txtGST7 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private txtGST8 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    ''' <summary>
    ''' GST 9 closes the first twelve GST boxes. Rows 13 to 18 are declared further down next to
    ''' amount 13 to 18, and rows 19 to 36 follow lblGST2.
    ''' </summary>
    Private txtGST9 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    ''' <summary>
    ''' The total boxes follow the same out-of-order pattern as GST and still cover 1 to 36.
    ''' </summary>
    Private txtTotal1 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    ''' <summary>
    ''' This total run lists 1, 11, 12, then 2 to 9, and puts 10 last. That differs from GST, where
    ''' 10 follows 1. The numbers 1 to 12 are all present either way.
    ''' </summary>
    Private txtTotal11 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private txtTotal12 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private txtTotal2 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private txtTotal3 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private txtTotal4 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private txtTotal5 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private txtTotal6 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private txtTotal7 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private txtTotal8 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private txtTotal9 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    ''' <summary>
    ''' Total 10 is the final box of this run, coming after 9. Code that stops at the first gap in
    ''' declaration order would miss nothing here, since 1 to 12 are complete.
    ''' </summary>
    Private txtTotal10 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    ''' <summary>
    ''' Rows 13 to 18 for description, amount, GST and total are declared here as four runs of six.
    ''' With them, each of these four columns holds indexes 1 to 18 under the first label set.
    ''' </summary>
    Private txtDescription13 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private txtDescription14 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private txtDescription15 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private txtDescription16 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private txtDescription17 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private txtDescription18 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    ''' <summary>
    ''' Amount 13 to 18 extend the amount column begun at txtAmount1. Row 15, for example, is
    ''' completed by txtDescription15 above and txtGST15 and txtTotal15 just below.
    ''' </summary>
    Private txtAmount13 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private txtAmount14 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private txtAmount15 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private txtAmount16 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private txtAmount17 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private txtAmount18 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    ''' <summary>
    ''' GST 13 to 18 are in natural order, unlike GST 1 to 12. They still pair by number with the
    ''' PST boxes of the same index in the single PST block further down.
    ''' </summary>
    Private txtGST13 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private txtGST14 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private txtGST15 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private txtGST16 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private txtGST17 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private txtGST18 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    ''' <summary>
    ''' Total 13 to 18 finish the first set's total column. Together with the runs above, totals 1
    ''' to 18 are now all declared before any second-set box appears.
    ''' </summary>
    Private txtTotal13 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private txtTotal14 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private txtTotal15 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private txtTotal16 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private txtTotal17 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private txtTotal18 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    ''' <summary>
    ''' The invoice boxes are a full column with the same 1 to 36 range as description and amount.
    ''' </summary>
    Private txtInvoice1 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    ''' <summary>
    ''' Invoice 1 to 18 are declared as one unbroken run in natural order. This is the only
    ''' first-set column not split into a 1 to 12 run and a 13 to 18 run.
    ''' </summary>
    Private txtInvoice2 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private txtInvoice3 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private txtInvoice4 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private txtInvoice5 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private txtInvoice6 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private txtInvoice7 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private txtInvoice8 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private txtInvoice9 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private txtInvoice10 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private txtInvoice11 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private txtInvoice12 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private txtInvoice13 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private txtInvoice14 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private txtInvoice15 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private txtInvoice16 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private txtInvoice17 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    ''' <summary>
    ''' Invoice 18 is the last first-set invoice box. The next invoice index, 19, moves by name
    ''' under lblInvoice2 in the second set.
    ''' </summary>
    Private txtInvoice18 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    ''' <summary>
    ''' This first-set invoice label is declared after invoice box 18 rather than with
    ''' lblDescription1, lblAmount1, lblGST1 and lblTotal1 at the top. Its footer twin,
    ''' lblInvoiceFooter1, is placed the same way.
    ''' </summary>
    Private lblInvoice1 As GrapeCity.ActiveReports.SectionReportModel.Label
    ''' <summary>
    ''' Description 19 to 36 are declared before lblDescription2, while the other second-set columns
    ''' put their label first. In a flat sequence of 36 entries, entry n at or below 18 lands in the
    ''' first set. A higher n lands in the second set at row n − 18, so entry 20 is
    ''' txtDescription20, row 2 under lblDescription2.
    ''' </summary>
    Private txtDescription19 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private txtDescription20 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private txtDescription21 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private txtDescription22 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private txtDescription23 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private txtDescription24 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private txtDescription25 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private txtDescription26 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private txtDescription27 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private txtDescription28 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private txtDescription29 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private txtDescription30 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private txtDescription31 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private txtDescription32 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private txtDescription33 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private txtDescription34 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private txtDescription35 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    ''' <summary>
    ''' Description 36 is the top description index. Entry 37 of any sequence has no description box
    ''' to land on, and the same holds for the other five invoice-side columns.
    ''' </summary>
    Private txtDescription36 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    ''' <summary>
    ''' The second label set has its own description, invoice, amount, GST, total and PST labels.
    ''' Their boxes run 19 to 36, matching the 1 to 18 that sit under the first set by name.
    ''' </summary>
    Private lblDescription2 As GrapeCity.ActiveReports.SectionReportModel.Label
    ''' <summary>
    ''' From here on, each second-set column is declared as its label followed by its eighteen
    ''' boxes: invoice, amount, GST and total in that order.
    ''' </summary>
    Private lblInvoice2 As GrapeCity.ActiveReports.SectionReportModel.Label
    ''' <summary>
    ''' Invoice 19 is row 1 of the second set by name. It pairs with txtDescription19, txtAmount19,
    ''' txtGST19, txtPST19 and txtTotal19.
    ''' </summary>
    Private txtInvoice19 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private txtInvoice20 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private txtInvoice21 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private txtInvoice22 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private txtInvoice23 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private txtInvoice24 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private txtInvoice25 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private txtInvoice26 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private txtInvoice27 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private txtInvoice28 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private txtInvoice29 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private txtInvoice30 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private txtInvoice31 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private txtInvoice32 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private txtInvoice33 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private txtInvoice34 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private txtInvoice35 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    ''' <summary>
    ''' Invoice 36 ends the second-set invoice column. The header then holds 36 invoice boxes in
    ''' total, the same count as every other invoice-side column.
    ''' </summary>
    Private txtInvoice36 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    ''' <summary>
    ''' The second-set amount label heads amount 19 to 36. Its first-set partner, lblAmount1, is
    ''' near the top, and its footer twin is lblAmountFooter2.
    ''' </summary>
    Private lblAmount2 As GrapeCity.ActiveReports.SectionReportModel.Label
    ''' <summary>
    ''' Amount 19 to 36 are in natural order. For entry 27 of a 36-entry sequence the amount box is
    ''' txtAmount27, row 9 of the second set, since 27 − 18 = 9.
    ''' </summary>
    Private txtAmount19 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private txtAmount20 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private txtAmount21 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private txtAmount22 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private txtAmount23 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private txtAmount24 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private txtAmount25 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private txtAmount26 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private txtAmount27 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private txtAmount28 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private txtAmount29 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private txtAmount30 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private txtAmount31 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private txtAmount32 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private txtAmount33 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private txtAmount34 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private txtAmount35 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private txtAmount36 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    ''' <summary>
    ''' The second-set GST label precedes GST 19 to 36, which unlike GST 1 to 12 are declared in
    ''' natural order.
    ''' </summary>
    Private lblGST2 As GrapeCity.ActiveReports.SectionReportModel.Label
    ''' <summary>
    ''' GST 19 shares its number with PST 19 in the PST block below, so the two tax boxes for any
    ''' row can be reached with the same index.
    ''' </summary>
    Private txtGST19 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private txtGST20 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private txtGST21 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private txtGST22 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private txtGST23 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private txtGST24 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private txtGST25 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private txtGST26 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private txtGST27 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private txtGST28 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private txtGST29 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private txtGST30 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private txtGST31 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private txtGST32 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private txtGST33 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private txtGST34 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private txtGST35 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private txtGST36 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    ''' <summary>
    ''' Total is the last column in this second-set run. PST 19 to 36 are not here: they sit in one
    ''' block with PST 1 to 18 below, with lblPST2 after them.
    ''' </summary>
    Private lblTotal2 As GrapeCity.ActiveReports.SectionReportModel.Label
    ''' <summary>
    ''' Total 19 to 36 complete the second-set total column. Row 19 of the header reads across
    ''' txtDescription19, txtInvoice19, txtAmount19, txtGST19, txtPST19 and txtTotal19.
    ''' </summary>
    Private txtTotal19 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private txtTotal20 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private txtTotal21 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private txtTotal22 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private txtTotal23 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private txtTotal24 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private txtTotal25 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private txtTotal26 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private txtTotal27 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private txtTotal28 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private txtTotal29 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private txtTotal30 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private txtTotal31 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private txtTotal32 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private txtTotal33 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private txtTotal34 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private txtTotal35 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    ''' <summary>
    ''' Total 36 is the highest box in the six invoice-side columns. Six columns of 36 give 216
    ''' header invoice-side text boxes, each with a footer twin.
    ''' </summary>
    Private txtTotal36 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    ''' <summary>
    ''' PST has the same 1 to 36 range as GST, so the two tax columns can be filled index for index
    ''' without a missing box.
    ''' </summary>
    Private txtPST1 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    ''' <summary>
    ''' PST is the only invoice-side column whose 36 boxes sit in a single block. They are declared
    ''' 1, 10, 11, 12, then 2 to 9, then 13 to 36 in natural order.
    ''' </summary>
    Private txtPST10 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private txtPST11 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private txtPST12 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private txtPST2 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private txtPST3 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private txtPST4 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private txtPST5 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private txtPST6 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private txtPST7 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private txtPST8 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private txtPST9 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    ''' <summary>
    ''' PST 13 to 18 follow directly on PST 9 in this block, while their GST partners are declared
    ''' far above. Only the shared number links txtPST14 to txtGST14.
    ''' </summary>
    Private txtPST13 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private txtPST14 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private txtPST15 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private txtPST16 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private txtPST17 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private txtPST18 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    ''' <summary>
    ''' From 19 upward these PST boxes belong by name to the second set. They sit under lblPST2 in
    ''' the same way that GST 19 to 36 sit under lblGST2.
    ''' </summary>
    Private txtPST19 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private txtPST20 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private txtPST21 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private txtPST22 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private txtPST23 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private txtPST24 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private txtPST25 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private txtPST26 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private txtPST27 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private txtPST28 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private txtPST29 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private txtPST30 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private txtPST31 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private txtPST32 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private txtPST33 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private txtPST34 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private txtPST35 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    ''' <summary>
    ''' PST 36 closes the header PST column. Nothing numbered 37 exists in either tax column.
    ''' </summary>
    Private txtPST36 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    ''' <summary>
    ''' Both header PST labels come after all 36 PST boxes. lblPST1 heads boxes 1 to 18 by name and
    ''' lblPST2 boxes 19 to 36, matching the 1 and 2 suffixes on the other invoice-side labels.
    ''' </summary>
    Private lblPST1 As GrapeCity.ActiveReports.SectionReportModel.Label
    Private lblPST2 As GrapeCity.ActiveReports.SectionReportModel.Label
    ''' <summary>
    ''' These are the payroll column labels: pay type, hours, pay amount, pay YTD, benefit, benefit
    ''' amount, benefit YTD, deduction, deduction amount and deduction YTD. The rate label is
    ''' declared separately further down as a Friend WithEvents field.
    ''' </summary>
    Private lblHours As GrapeCity.ActiveReports.SectionReportModel.Label
    ''' <summary>
    ''' The payroll labels carry no 1 or 2 suffix. There is a single set of payroll columns with 18
    ''' rows, rather than the two sets of 18 used on the invoice side.
    ''' </summary>
    Private lblPayAmount As GrapeCity.ActiveReports.SectionReportModel.Label
    Private lblDeduction As GrapeCity.ActiveReports.SectionReportModel.Label
    Private lblDeductionYtd As GrapeCity.ActiveReports.SectionReportModel.Label
    ''' <summary>
    ''' The pay type label is declared after the hours, pay amount and deduction labels, so the
    ''' declaration order of these ten labels says nothing about their left-to-right order on the
    ''' report.
    ''' </summary>
    Private lblPayType As GrapeCity.ActiveReports.SectionReportModel.Label
    Private lblPayYtd As GrapeCity.ActiveReports.SectionReportModel.Label
    Private lblBenefit As GrapeCity.ActiveReports.SectionReportModel.Label
    Private lblBenefitAmount As GrapeCity.ActiveReports.SectionReportModel.Label
    Private lblBenefitYtd As GrapeCity.ActiveReports.SectionReportModel.Label
    ''' <summary>
    ''' Deduction amount is the last payroll label declared, after deduction YTD, even though its
    ''' boxes are declared before the deduction YTD boxes.
    ''' </summary>
    Private lblDeductionAmount As GrapeCity.ActiveReports.SectionReportModel.Label
    ''' <summary>
    ''' Payroll boxes run 1 to 18 in every column, half the 36 of the invoice columns. An index
    ''' above 18 has no payroll box to land on.
    ''' </summary>
    Private txtPay1 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    ''' <summary>
    ''' Pay 1 to 12 here and 13 to 18 further down make one column. The number, not the declaration
    ''' position, pairs txtPay6 with txtHours6, txtPayAmt6 and txtPayYtd6 on row 6.
    ''' </summary>
    Private txtPay10 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private txtPay11 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private txtPay12 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private txtPay2 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private txtPay3 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private txtPay4 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private txtPay5 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private txtPay6 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private txtPay7 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private txtPay8 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private txtPay9 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    ''' <summary>
    ''' Hours, like pay, is declared 1, 10, 11, 12, 2 to 9 and continues at 13. The order is
    ''' irrelevant, but the 1 to 18 range has no gaps.
    ''' </summary>
    Private txtHours1 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    ''' <summary>
    ''' Hours 10 comes right after hours 1. Walking declarations in order visits rows 1, 10, 11, 12,
    ''' 2, 3 and so on, not rows 1 to 12.
    ''' </summary>
    Private txtHours10 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private txtHours11 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private txtHours12 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private txtHours2 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private txtHours3 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private txtHours4 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private txtHours5 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private txtHours6 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private txtHours7 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private txtHours8 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private txtHours9 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    ''' <summary>
    ''' Pay amount follows the same declared order as pay and hours: 1, 10, 11, 12, then 2 to 9. Pay
    ''' YTD just below is in natural order.
    ''' </summary>
    Private txtPayAmt1 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private txtPayAmt10 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private txtPayAmt11 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private txtPayAmt12 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private txtPayAmt2 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private txtPayAmt3 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private txtPayAmt4 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private txtPayAmt5 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private txtPayAmt6 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private txtPayAmt7 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private txtPayAmt8 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private txtPayAmt9 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    ''' <summary>
    ''' Pay YTD 1 to 12 run in natural order. Rows 13 to 18 of this column sit in the later block
    ''' that also holds pay, hours and pay amount 13 to 18.
    ''' </summary>
    Private txtPayYtd1 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private txtPayYtd2 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private txtPayYtd3 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private txtPayYtd4 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private txtPayYtd5 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private txtPayYtd6 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private txtPayYtd7 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private txtPayYtd8 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private txtPayYtd9 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private txtPayYtd10 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private txtPayYtd11 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private txtPayYtd12 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    ''' <summary>
    ''' The benefit, benefit amount and benefit YTD boxes each cover 1 to 18. A benefit at a given
    ''' index has a matching amount and YTD box only within that range.
    ''' </summary>
    Private txtBen1 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    ''' <summary>
    ''' Benefit boxes are declared in natural order, unlike pay and hours. All three benefit
    ''' columns, benefit, amount and YTD, list 1 to 12 in order.
    ''' </summary>
    Private txtBen2 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private txtBen3 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private txtBen4 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private txtBen5 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private txtBen6 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private txtBen7 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private txtBen8 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private txtBen9 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private txtBen10 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private txtBen11 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private txtBen12 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    ''' <summary>
    ''' Benefit amount n sits on the same row as benefit n and benefit YTD n. For example, txtBen4,
    ''' txtBenAmt4 and txtBenYtd4 make up row 4.
    ''' </summary>
    Private txtBenAmt1 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private txtBenAmt2 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private txtBenAmt3 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private txtBenAmt4 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private txtBenAmt5 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private txtBenAmt6 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private txtBenAmt7 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private txtBenAmt8 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private txtBenAmt9 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private txtBenAmt10 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private txtBenAmt11 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private txtBenAmt12 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    ''' <summary>
    ''' Benefit YTD 1 to 12 close this benefit block. Rows 13 to 18 of all three benefit columns are
    ''' declared later with the other payroll rows 13 to 18.
    ''' </summary>
    Private txtBenYtd1 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private txtBenYtd2 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private txtBenYtd3 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private txtBenYtd4 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private txtBenYtd5 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private txtBenYtd6 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private txtBenYtd7 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private txtBenYtd8 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private txtBenYtd9 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private txtBenYtd10 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private txtBenYtd11 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private txtBenYtd12 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    ''' <summary>
    ''' The deduction, deduction amount and deduction YTD boxes each cover 1 to 18, the same range
    ''' as the pay and benefit columns.
    ''' </summary>
    Private txtDed1 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    ''' <summary>
    ''' Deduction boxes 1 to 12 are in natural order, as are deduction YTD 1 to 12, while deduction
    ''' amount between them is not.
    ''' </summary>
    Private txtDed2 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private txtDed3 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private txtDed4 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private txtDed5 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private txtDed6 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private txtDed7 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private txtDed8 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private txtDed9 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private txtDed10 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private txtDed11 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private txtDed12 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    ''' <summary>
    ''' Deduction amount is declared 1, 10, 11, 12, then 2 to 9. Only the shared number links
    ''' txtDedAmt3 to txtDed3 and txtDedYtd3.
    ''' </summary>
    Private txtDedAmt1 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private txtDedAmt10 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private txtDedAmt11 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private txtDedAmt12 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private txtDedAmt2 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private txtDedAmt3 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private txtDedAmt4 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private txtDedAmt5 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private txtDedAmt6 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private txtDedAmt7 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private txtDedAmt8 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private txtDedAmt9 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    ''' <summary>
    ''' Deduction YTD 1 to 12 are the last of the first twelve payroll rows. Every payroll column is
    ''' now declared for rows 1 to 12.
    ''' </summary>
    Private txtDedYtd1 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private txtDedYtd2 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private txtDedYtd3 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private txtDedYtd4 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private txtDedYtd5 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private txtDedYtd6 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private txtDedYtd7 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private txtDedYtd8 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private txtDedYtd9 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private txtDedYtd10 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private txtDedYtd11 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private txtDedYtd12 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    ''' <summary>
    ''' Boxes 13 to 18 extend the same payroll columns that 1 to 12 start.
    ''' </summary>
    Private txtPay13 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    ''' <summary>
    ''' The block from txtPay13 to txtDedYtd18 gives each of the ten payroll columns exactly six
    ''' boxes, 13 to 18. That makes ten columns of 18, or 180 header payroll boxes.
    ''' </summary>
    Private txtPay14 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private txtPay15 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private txtPay16 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private txtPay17 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private txtPay18 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    ''' <summary>
    ''' Hours 13 to 18 finish the hours column. Hours 16, for example, lines up with txtPay16,
    ''' txtPayAmt16 and txtPayYtd16.
    ''' </summary>
    Private txtHours13 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private txtHours14 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private txtHours15 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private txtHours16 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private txtHours17 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private txtHours18 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private txtPayAmt13 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private txtPayAmt14 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private txtPayAmt15 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private txtPayAmt16 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private txtPayAmt17 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private txtPayAmt18 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    ''' <summary>
    ''' Pay YTD 13 to 18 complete the pay YTD column. Here, unlike pay YTD 1 to 12, they are grouped
    ''' with the other pay columns' rows 13 to 18.
    ''' </summary>
    Private txtPayYtd13 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private txtPayYtd14 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private txtPayYtd15 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private txtPayYtd16 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private txtPayYtd17 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private txtPayYtd18 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    ''' <summary>
    ''' Benefit 13 to 18, with the benefit amount and YTD boxes that follow, finish the three
    ''' benefit columns at row 18.
    ''' </summary>
    Private txtBen13 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private txtBen14 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private txtBen15 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private txtBen16 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private txtBen17 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private txtBen18 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private txtBenAmt13 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private txtBenAmt14 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private txtBenAmt15 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private txtBenAmt16 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private txtBenAmt17 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private txtBenAmt18 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private txtBenYtd13 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private txtBenYtd14 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private txtBenYtd15 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private txtBenYtd16 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private txtBenYtd17 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private txtBenYtd18 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    ''' <summary>
    ''' Deduction 13 to 18 and the deduction amount and YTD boxes after them end the header payroll
    ''' grid.
    ''' </summary>
    Private txtDed13 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private txtDed14 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private txtDed15 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private txtDed16 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private txtDed17 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private txtDed18 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private txtDedAmt13 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private txtDedAmt14 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private txtDedAmt15 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private txtDedAmt16 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private txtDedAmt17 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private txtDedAmt18 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private txtDedYtd13 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private txtDedYtd14 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private txtDedYtd15 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private txtDedYtd16 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private txtDedYtd17 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    ''' <summary>
    ''' Deduction YTD 18 is the last header payroll box. Row 18 is the top row for all ten payroll
    ''' columns, and a row 19 name built from any payroll column prefix matches no field.
    ''' </summary>
    Private txtDedYtd18 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    ''' <summary>
    ''' The logo is a Picture control rather than a TextBox, so it takes an image, not text.
    ''' </summary>
    Private picLogo As GrapeCity.ActiveReports.SectionReportModel.Picture
    ''' <summary>
    ''' The payee info box is a separate field from txtSinglePayeeLine further down. Setting the
    ''' text of one leaves the other unchanged.
    ''' </summary>
    Private txtPayeeInfo As GrapeCity.ActiveReports.SectionReportModel.TextBox
    ''' <summary>
    ''' Payee and company details are each held in a single TextBox. Any multi-line address has to
    ''' fit inside one box.
    ''' </summary>
    Private txtCompanyInfo As GrapeCity.ActiveReports.SectionReportModel.TextBox
    ''' <summary>
    ''' The amount in words is a TextBox. The amount in figures, declared next, is not.
    ''' </summary>
    Private txtChequeAmountWords As GrapeCity.ActiveReports.SectionReportModel.TextBox
    ''' <summary>
    ''' Despite its txt prefix, this field is a Label, not a TextBox. A cast or loop that treats
    ''' every txt field as a TextBox will throw InvalidCastException on it.
    ''' </summary>
    Private txtChequeAmount As GrapeCity.ActiveReports.SectionReportModel.Label
    ''' <summary>
    ''' There are eight date boxes, txtDate1 to txtDate8.
    ''' </summary>
    Private txtDate1 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    ''' <summary>
    ''' The date boxes are declared in natural order 1 to 8, while the date-label fields below are
    ''' not.
    ''' </summary>
    Private txtDate2 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private txtDate3 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private txtDate4 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private txtDate5 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private txtDate6 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private txtDate7 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private txtDate8 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    ''' <summary>
    ''' There are nine date-label fields: txtDateLabel1 to txtDateLabel8 plus an unnumbered
    ''' txtDateLabel. Their numbers therefore do not map one to one onto the eight date boxes. They
    ''' are TextBoxes, not Labels, despite the name.
    ''' </summary>
    Private txtDateLabel1 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    ''' <summary>
    ''' The date-label fields are declared 1, 5, 7, unnumbered, 8, 6, 4, 3, 2. Those numbered 1 to 8
    ''' can be paired by name with a date box of the same number, for example txtDateLabel3 with
    ''' txtDate3. The unnumbered one has no same-number partner.
    ''' </summary>
    Private txtDateLabel5 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private txtDateLabel7 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    ''' <summary>
    ''' Because this field has no number, a loop that builds names as "txtDateLabel" &amp; i for i
    ''' from 1 to 8 never reaches it.
    ''' </summary>
    Private txtDateLabel As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private txtDateLabel8 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private txtDateLabel6 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private txtDateLabel4 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private txtDateLabel3 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private txtDateLabel2 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    ''' <summary>
    ''' This box is separate from the mstrChequeNumber string field. Changing one does not change
    ''' the other.
    ''' </summary>
    Private txtChequeNumber As GrapeCity.ActiveReports.SectionReportModel.TextBox
    ''' <summary>
    ''' The dollar sign is its own box, apart from the figure amount, so it can be placed or hidden
    ''' on its own.
    ''' </summary>
    Private txtDollarSign As GrapeCity.ActiveReports.SectionReportModel.TextBox
    ''' <summary>
    ''' The single-line payee box and the multi-line payee info box are both TextBoxes, and nothing
    ''' in these declarations links their contents.
    ''' </summary>
    Private txtSinglePayeeLine As GrapeCity.ActiveReports.SectionReportModel.TextBox
    ''' <summary>
    ''' Every payroll label has a Footer-named twin. The footer boxes cover the same 1 to 18 range
    ''' per column. A column added to or removed from one set without the other leaves the two sets
    ''' with different columns.
    ''' </summary>
    Private lblHoursFooter As GrapeCity.ActiveReports.SectionReportModel.Label
    ''' <summary>
    ''' The footer payroll labels share their header twins' names with "Footer" appended, so
    ''' lblPayAmount becomes lblPayAmountFooter.
    ''' </summary>
    Private lblPayAmountFooter As GrapeCity.ActiveReports.SectionReportModel.Label
    Private lblDeductionFooter As GrapeCity.ActiveReports.SectionReportModel.Label
    Private lblDeductionYtdFooter As GrapeCity.ActiveReports.SectionReportModel.Label
    Private lblPayTypeFooter As GrapeCity.ActiveReports.SectionReportModel.Label
    Private lblPayYtdFooter As GrapeCity.ActiveReports.SectionReportModel.Label
    Private lblBenefitFooter As GrapeCity.ActiveReports.SectionReportModel.Label
    Private lblBenefitAmountFooter As GrapeCity.ActiveReports.SectionReportModel.Label
    Private lblBenefitYtdFooter As GrapeCity.ActiveReports.SectionReportModel.Label
    Private lblDeductionAmountFooter As GrapeCity.ActiveReports.SectionReportModel.Label
    ''' <summary>
    ''' The footer pay and hours boxes are declared in the same out-of-order pattern as the header
    ''' ones and still cover 1 to 18.
    ''' </summary>
    Private txtPayFooter1 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    ''' <summary>
    ''' Footer pay n is the twin of header pay n; for example, txtPayFooter7 pairs with txtPay7. For
    ''' pay and hours, "Footer" sits between the column name and the number.
    ''' </summary>
    Private txtPayFooter10 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private txtPayFooter11 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private txtPayFooter12 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private txtPayFooter2 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private txtPayFooter3 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private txtPayFooter4 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private txtPayFooter5 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private txtPayFooter6 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private txtPayFooter7 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private txtPayFooter8 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private txtPayFooter9 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    ''' <summary>
    ''' Footer hours 1 to 12 follow the same 1, 10, 11, 12, 2 to 9 order as the header hours boxes.
    ''' </summary>
    Private txtHoursFooter1 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private txtHoursFooter10 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private txtHoursFooter11 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private txtHoursFooter12 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private txtHoursFooter2 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private txtHoursFooter3 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private txtHoursFooter4 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private txtHoursFooter5 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private txtHoursFooter6 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private txtHoursFooter7 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private txtHoursFooter8 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private txtHoursFooter9 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    ''' <summary>
    ''' The footer pay amount and pay YTD boxes each cover 1 to 18, matching the header columns
    ''' index for index.
    ''' </summary>
    Private txtPayFooterAmt1 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    ''' <summary>
    ''' For pay amount, the footer name puts "Footer" before "Amt", not after. The twin of
    ''' txtPayAmt7 is txtPayFooterAmt7, and a name built as txtPayAmt &amp; "Footer" &amp; 7 matches
    ''' no field.
    ''' </summary>
    Private txtPayFooterAmt10 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private txtPayFooterAmt11 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private txtPayFooterAmt12 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private txtPayFooterAmt2 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private txtPayFooterAmt3 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private txtPayFooterAmt4 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private txtPayFooterAmt5 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private txtPayFooterAmt6 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private txtPayFooterAmt7 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private txtPayFooterAmt8 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private txtPayFooterAmt9 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    ''' <summary>
    ''' Footer pay YTD uses the same word order as footer pay amount: txtPayYtd12 pairs with
    ''' txtPayFooterYtd12.
    ''' </summary>
    Private txtPayFooterYtd1 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private txtPayFooterYtd2 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private txtPayFooterYtd3 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private txtPayFooterYtd4 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private txtPayFooterYtd5 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private txtPayFooterYtd6 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private txtPayFooterYtd7 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private txtPayFooterYtd8 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private txtPayFooterYtd9 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private txtPayFooterYtd10 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private txtPayFooterYtd11 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private txtPayFooterYtd12 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    ''' <summary>
    ''' The footer benefit boxes mirror the header benefit columns, 1 to 18 each.
    ''' </summary>
    Private txtBenFooter1 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    ''' <summary>
    ''' Footer benefit boxes 1 to 12 run in natural order, as in the header.
    ''' </summary>
    Private txtBenFooter2 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private txtBenFooter3 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private txtBenFooter4 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private txtBenFooter5 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private txtBenFooter6 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private txtBenFooter7 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private txtBenFooter8 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private txtBenFooter9 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private txtBenFooter10 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private txtBenFooter11 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private txtBenFooter12 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    ''' <summary>
    ''' Footer benefit amounts follow the same naming as footer pay amounts, so the twin of
    ''' txtBenAmt9 is txtBenFooterAmt9.
    ''' </summary>
    Private txtBenFooterAmt1 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private txtBenFooterAmt2 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private txtBenFooterAmt3 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private txtBenFooterAmt4 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private txtBenFooterAmt5 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private txtBenFooterAmt6 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private txtBenFooterAmt7 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private txtBenFooterAmt8 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private txtBenFooterAmt9 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private txtBenFooterAmt10 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private txtBenFooterAmt11 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private txtBenFooterAmt12 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    ''' <summary>
    ''' Footer benefit YTD 1 to 12 complete the footer benefit rows up to 12. Like the header, rows
    ''' 13 to 18 come later in one block.
    ''' </summary>
    Private txtBenFooterYtd1 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private txtBenFooterYtd2 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private txtBenFooterYtd3 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private txtBenFooterYtd4 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private txtBenFooterYtd5 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private txtBenFooterYtd6 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private txtBenFooterYtd7 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private txtBenFooterYtd8 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private txtBenFooterYtd9 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private txtBenFooterYtd10 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private txtBenFooterYtd11 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private txtBenFooterYtd12 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    ''' <summary>
    ''' The footer deduction boxes mirror the header deduction columns, 1 to 18 each.
    ''' </summary>
    Private txtDedFooter1 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    ''' <summary>
    ''' Footer deduction 1 to 12 run in natural order, matching header deduction 1 to 12.
    ''' </summary>
    Private txtDedFooter2 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private txtDedFooter3 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private txtDedFooter4 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private txtDedFooter5 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private txtDedFooter6 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private txtDedFooter7 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private txtDedFooter8 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private txtDedFooter9 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private txtDedFooter10 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private txtDedFooter11 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private txtDedFooter12 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    ''' <summary>
    ''' Footer deduction amount keeps the header's 1, 10, 11, 12, 2 to 9 order, and its names follow
    ''' the txtDedFooterAmt pattern, so txtDedAmt5 pairs with txtDedFooterAmt5.
    ''' </summary>
    Private txtDedFooterAmt1 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private txtDedFooterAmt10 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private txtDedFooterAmt11 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private txtDedFooterAmt12 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private txtDedFooterAmt2 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private txtDedFooterAmt3 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private txtDedFooterAmt4 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private txtDedFooterAmt5 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private txtDedFooterAmt6 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private txtDedFooterAmt7 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private txtDedFooterAmt8 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private txtDedFooterAmt9 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    ''' <summary>
    ''' Footer deduction YTD 1 to 12 are in natural order. Their twins are txtDedYtd1 to
    ''' txtDedYtd12.
    ''' </summary>
    Private txtDedFooterYtd1 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private txtDedFooterYtd2 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private txtDedFooterYtd3 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private txtDedFooterYtd4 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private txtDedFooterYtd5 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private txtDedFooterYtd6 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private txtDedFooterYtd7 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private txtDedFooterYtd8 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private txtDedFooterYtd9 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private txtDedFooterYtd10 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private txtDedFooterYtd11 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private txtDedFooterYtd12 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    ''' <summary>
    ''' Footer boxes 13 to 18 extend the same footer payroll columns that 1 to 12 start.
    ''' </summary>
    Private txtPayFooter13 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    ''' <summary>
    ''' Footer rows 13 to 18 follow the same column order as the header block: pay, hours, pay
    ''' amount, pay YTD, benefit, benefit amount, benefit YTD, deduction, deduction amount,
    ''' deduction YTD.
    ''' </summary>
    Private txtPayFooter14 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private txtPayFooter15 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private txtPayFooter16 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private txtPayFooter17 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private txtPayFooter18 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private txtHoursFooter13 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private txtHoursFooter14 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private txtHoursFooter15 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private txtHoursFooter16 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private txtHoursFooter17 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private txtHoursFooter18 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private txtPayFooterAmt13 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private txtPayFooterAmt14 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private txtPayFooterAmt15 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private txtPayFooterAmt16 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private txtPayFooterAmt17 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private txtPayFooterAmt18 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    ''' <summary>
    ''' Footer pay YTD 13 to 18 complete that footer column. As in the header, no footer pay YTD box
    ''' is numbered above 18.
    ''' </summary>
    Private txtPayFooterYtd13 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private txtPayFooterYtd14 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private txtPayFooterYtd15 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private txtPayFooterYtd16 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private txtPayFooterYtd17 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private txtPayFooterYtd18 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private txtBenFooter13 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private txtBenFooter14 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private txtBenFooter15 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private txtBenFooter16 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private txtBenFooter17 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private txtBenFooter18 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private txtBenFooterAmt13 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private txtBenFooterAmt14 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private txtBenFooterAmt15 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private txtBenFooterAmt16 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private txtBenFooterAmt17 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private txtBenFooterAmt18 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private txtBenFooterYtd13 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private txtBenFooterYtd14 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private txtBenFooterYtd15 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private txtBenFooterYtd16 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private txtBenFooterYtd17 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private txtBenFooterYtd18 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private txtDedFooter13 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private txtDedFooter14 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private txtDedFooter15 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private txtDedFooter16 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private txtDedFooter17 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private txtDedFooter18 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private txtDedFooterAmt13 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private txtDedFooterAmt14 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private txtDedFooterAmt15 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private txtDedFooterAmt16 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private txtDedFooterAmt17 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private txtDedFooterAmt18 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private txtDedFooterYtd13 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private txtDedFooterYtd14 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private txtDedFooterYtd15 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private txtDedFooterYtd16 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private txtDedFooterYtd17 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    ''' <summary>
    ''' Footer deduction YTD 18 is the last footer payroll box. With it there are 180 footer payroll
    ''' boxes, one for each header payroll box.
    ''' </summary>
    Private txtDedFooterYtd18 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    ''' <summary>
    ''' Every invoice-side label and box has a Footer-named twin covering the same 1 to 36 range. A
    ''' change to one column's range or set of boxes needs the same change on its twin to keep the
    ''' two sets aligned.
    ''' </summary>
    Private lblDescriptionFooter1 As GrapeCity.ActiveReports.SectionReportModel.Label
    ''' <summary>
    ''' The first footer invoice-side label set holds description, amount, GST and total here.
    ''' lblInvoiceFooter1 and lblPSTFooter1 are declared later, mirroring where lblInvoice1 and
    ''' lblPST1 sit in the header.
    ''' </summary>
    Private lblAmountFooter1 As GrapeCity.ActiveReports.SectionReportModel.Label
    Private lblGSTFooter1 As GrapeCity.ActiveReports.SectionReportModel.Label
    Private lblTotalFooter1 As GrapeCity.ActiveReports.SectionReportModel.Label
    ''' <summary>
    ''' For the invoice-side columns "Footer" comes right after the column name, for example
    ''' txtDescriptionFooter4 for txtDescription4. This differs from the txtPayFooterAmt form used
    ''' on the payroll side.
    ''' </summary>
    Private txtDescriptionFooter1 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private txtDescriptionFooter2 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private txtDescriptionFooter3 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private txtDescriptionFooter4 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private txtDescriptionFooter5 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private txtDescriptionFooter6 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private txtDescriptionFooter7 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private txtDescriptionFooter8 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private txtDescriptionFooter9 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private txtDescriptionFooter10 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private txtDescriptionFooter11 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private txtDescriptionFooter12 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    ''' <summary>
    ''' Footer amount 1 to 12 are in natural order, matching header amount 1 to 12.
    ''' </summary>
    Private txtAmountFooter1 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private txtAmountFooter2 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private txtAmountFooter3 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private txtAmountFooter4 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private txtAmountFooter5 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private txtAmountFooter6 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private txtAmountFooter7 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private txtAmountFooter8 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private txtAmountFooter9 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private txtAmountFooter10 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private txtAmountFooter11 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private txtAmountFooter12 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    ''' <summary>
    ''' The footer GST boxes follow the header pattern, 1, 10, 11, 12, 2 to 9, then 13 onward,
    ''' covering 1 to 36.
    ''' </summary>
    Private txtGSTFooter1 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    ''' <summary>
    ''' As with the header GST boxes, footer GST 10 to 12 are declared before 2. Names built from an
    ''' Integer index still reach every one, for example "txtGSTFooter" &amp; 11.
    ''' </summary>
    Private txtGSTFooter10 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private txtGSTFooter11 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private txtGSTFooter12 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private txtGSTFooter2 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private txtGSTFooter3 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private txtGSTFooter4 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private txtGSTFooter5 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private txtGSTFooter6 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private txtGSTFooter7 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private txtGSTFooter8 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private txtGSTFooter9 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    ''' <summary>
    ''' The footer total boxes follow the same out-of-order pattern and cover 1 to 36.
    ''' </summary>
    Private txtTotalFooter1 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    ''' <summary>
    ''' Footer total follows the header total order exactly: 1, 11, 12, 2 to 9, and 10 last.
    ''' </summary>
    Private txtTotalFooter11 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private txtTotalFooter12 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private txtTotalFooter2 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private txtTotalFooter3 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private txtTotalFooter4 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private txtTotalFooter5 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private txtTotalFooter6 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private txtTotalFooter7 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private txtTotalFooter8 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private txtTotalFooter9 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private txtTotalFooter10 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    ''' <summary>
    ''' Footer rows 13 to 18 for description, amount, GST and total are grouped here as four runs of
    ''' six, as in the header.
    ''' </summary>
    Private txtDescriptionFooter13 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private txtDescriptionFooter14 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private txtDescriptionFooter15 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private txtDescriptionFooter16 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private txtDescriptionFooter17 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private txtDescriptionFooter18 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private txtAmountFooter13 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private txtAmountFooter14 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private txtAmountFooter15 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private txtAmountFooter16 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private txtAmountFooter17 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private txtAmountFooter18 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private txtGSTFooter13 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private txtGSTFooter14 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private txtGSTFooter15 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private txtGSTFooter16 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private txtGSTFooter17 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private txtGSTFooter18 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private txtTotalFooter13 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private txtTotalFooter14 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private txtTotalFooter15 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private txtTotalFooter16 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private txtTotalFooter17 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private txtTotalFooter18 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    ''' <summary>
    ''' The footer invoice boxes cover 1 to 36 like the header invoice column.
    ''' </summary>
    Private txtInvoiceFooter1 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    ''' <summary>
    ''' Footer invoice 1 to 18 are declared in one unbroken natural-order run, the same way as
    ''' header invoice 1 to 18.
    ''' </summary>
    Private txtInvoiceFooter2 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private txtInvoiceFooter3 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private txtInvoiceFooter4 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private txtInvoiceFooter5 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private txtInvoiceFooter6 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private txtInvoiceFooter7 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private txtInvoiceFooter8 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private txtInvoiceFooter9 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private txtInvoiceFooter10 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private txtInvoiceFooter11 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private txtInvoiceFooter12 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private txtInvoiceFooter13 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private txtInvoiceFooter14 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private txtInvoiceFooter15 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private txtInvoiceFooter16 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private txtInvoiceFooter17 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private txtInvoiceFooter18 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    ''' <summary>
    ''' This footer first-set invoice label sits after footer invoice box 18, in the same spot that
    ''' lblInvoice1 holds in the header.
    ''' </summary>
    Private lblInvoiceFooter1 As GrapeCity.ActiveReports.SectionReportModel.Label
    ''' <summary>
    ''' Footer description 19 to 36 come before lblDescriptionFooter2, as header description 19 to
    ''' 36 come before lblDescription2. Footer row n − 18 of the second set is box n, so box 30 is
    ''' row 12.
    ''' </summary>
    Private txtDescriptionFooter19 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private txtDescriptionFooter20 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private txtDescriptionFooter21 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private txtDescriptionFooter22 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private txtDescriptionFooter23 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private txtDescriptionFooter24 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private txtDescriptionFooter25 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private txtDescriptionFooter26 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private txtDescriptionFooter27 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private txtDescriptionFooter28 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private txtDescriptionFooter29 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private txtDescriptionFooter30 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private txtDescriptionFooter31 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private txtDescriptionFooter32 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private txtDescriptionFooter33 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private txtDescriptionFooter34 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private txtDescriptionFooter35 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private txtDescriptionFooter36 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    ''' <summary>
    ''' The second footer label set sits over footer boxes 19 to 36 by name, as in the header.
    ''' </summary>
    Private lblDescriptionFooter2 As GrapeCity.ActiveReports.SectionReportModel.Label
    ''' <summary>
    ''' From here, each footer second-set column is declared as its label and then its eighteen
    ''' boxes: invoice, amount, GST, total.
    ''' </summary>
    Private lblInvoiceFooter2 As GrapeCity.ActiveReports.SectionReportModel.Label
    ''' <summary>
    ''' Footer invoice 19 is row 1 of the footer second set by name, twin of txtInvoice19.
    ''' </summary>
    Private txtInvoiceFooter19 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private txtInvoiceFooter20 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private txtInvoiceFooter21 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private txtInvoiceFooter22 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private txtInvoiceFooter23 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private txtInvoiceFooter24 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private txtInvoiceFooter25 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private txtInvoiceFooter26 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private txtInvoiceFooter27 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private txtInvoiceFooter28 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private txtInvoiceFooter29 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private txtInvoiceFooter30 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private txtInvoiceFooter31 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private txtInvoiceFooter32 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private txtInvoiceFooter33 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private txtInvoiceFooter34 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private txtInvoiceFooter35 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private txtInvoiceFooter36 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    ''' <summary>
    ''' The footer second-set amount label heads footer amount 19 to 36 and is the twin of
    ''' lblAmount2.
    ''' </summary>
    Private lblAmountFooter2 As GrapeCity.ActiveReports.SectionReportModel.Label
    Private txtAmountFooter19 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private txtAmountFooter20 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private txtAmountFooter21 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private txtAmountFooter22 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private txtAmountFooter23 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private txtAmountFooter24 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private txtAmountFooter25 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private txtAmountFooter26 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private txtAmountFooter27 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private txtAmountFooter28 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private txtAmountFooter29 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private txtAmountFooter30 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private txtAmountFooter31 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private txtAmountFooter32 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private txtAmountFooter33 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private txtAmountFooter34 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private txtAmountFooter35 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private txtAmountFooter36 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    ''' <summary>
    ''' Footer GST 19 to 36 follow their label in natural order and pair by number with footer PST
    ''' 19 to 36 below.
    ''' </summary>
    Private lblGSTFooter2 As GrapeCity.ActiveReports.SectionReportModel.Label
    Private txtGSTFooter19 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private txtGSTFooter20 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private txtGSTFooter21 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private txtGSTFooter22 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private txtGSTFooter23 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private txtGSTFooter24 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private txtGSTFooter25 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private txtGSTFooter26 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private txtGSTFooter27 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private txtGSTFooter28 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private txtGSTFooter29 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private txtGSTFooter30 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private txtGSTFooter31 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private txtGSTFooter32 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private txtGSTFooter33 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private txtGSTFooter34 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private txtGSTFooter35 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private txtGSTFooter36 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    ''' <summary>
    ''' Footer total closes the footer second-set run. Footer PST 19 to 36 are declared apart from
    ''' it in the single footer PST block.
    ''' </summary>
    Private lblTotalFooter2 As GrapeCity.ActiveReports.SectionReportModel.Label
    Private txtTotalFooter19 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private txtTotalFooter20 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private txtTotalFooter21 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private txtTotalFooter22 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private txtTotalFooter23 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private txtTotalFooter24 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private txtTotalFooter25 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private txtTotalFooter26 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private txtTotalFooter27 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private txtTotalFooter28 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private txtTotalFooter29 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private txtTotalFooter30 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private txtTotalFooter31 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private txtTotalFooter32 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private txtTotalFooter33 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private txtTotalFooter34 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private txtTotalFooter35 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    ''' <summary>
    ''' Footer total 36 is the highest footer invoice-side box. The footer then holds 216
    ''' invoice-side boxes, matching the header count.
    ''' </summary>
    Private txtTotalFooter36 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    ''' <summary>
    ''' Footer PST covers 1 to 36, the same as footer GST.
    ''' </summary>
    Private txtPSTFooter1 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    ''' <summary>
    ''' Footer PST uses one block for all 36 boxes, in the same 1, 10, 11, 12, 2 to 9, then 13 to 36
    ''' order as header PST.
    ''' </summary>
    Private txtPSTFooter10 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private txtPSTFooter11 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private txtPSTFooter12 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private txtPSTFooter2 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private txtPSTFooter3 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private txtPSTFooter4 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private txtPSTFooter5 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private txtPSTFooter6 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private txtPSTFooter7 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private txtPSTFooter8 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private txtPSTFooter9 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private txtPSTFooter13 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private txtPSTFooter14 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private txtPSTFooter15 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private txtPSTFooter16 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private txtPSTFooter17 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private txtPSTFooter18 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    ''' <summary>
    ''' From 19 upward, footer PST boxes sit by name under lblPSTFooter2, matching header PST 19 to
    ''' 36 under lblPST2.
    ''' </summary>
    Private txtPSTFooter19 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private txtPSTFooter20 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private txtPSTFooter21 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private txtPSTFooter22 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private txtPSTFooter23 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private txtPSTFooter24 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private txtPSTFooter25 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private txtPSTFooter26 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private txtPSTFooter27 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private txtPSTFooter28 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private txtPSTFooter29 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private txtPSTFooter30 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private txtPSTFooter31 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private txtPSTFooter32 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private txtPSTFooter33 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private txtPSTFooter34 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private txtPSTFooter35 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private txtPSTFooter36 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    ''' <summary>
    ''' The two footer PST labels match the two header PST labels, lblPST1 and lblPST2.
    ''' </summary>
    Private lblPSTFooter1 As GrapeCity.ActiveReports.SectionReportModel.Label
    ''' <summary>
    ''' lblPSTFooter2 is the last footer label declared. It is twin of lblPST2 and heads footer PST
    ''' 19 to 36.
    ''' </summary>
    Private lblPSTFooter2 As GrapeCity.ActiveReports.SectionReportModel.Label
    ''' <summary>
    ''' Unlike the memo and subreport fields that follow, the reprint box is Private. Only this
    ''' class can reach it.
    ''' </summary>
    Private txtReprint As GrapeCity.ActiveReports.SectionReportModel.TextBox
    ''' <summary>
    ''' As a String, the cheque number keeps leading zeros and any non-digit characters that a
    ''' numeric type would drop. It is Nothing until assigned.
    ''' </summary>
    Private mstrChequeNumber As String
    ''' <summary>
    ''' These object fields start as Nothing. Reading a member through one of them before it is
    ''' assigned throws NullReferenceException.
    ''' </summary>
    Private mobjChequeTemplate As clsGXChequeTemplates
    ''' <summary>
    ''' The transaction object and the pay cheque object are separate fields. Both can be Nothing at
    ''' once, so code reading either must allow for that.
    ''' </summary>
    Private mobjTransaction As clsGXTransactions
    ''' <summary>
    ''' Like the other object fields here, this field is Private and not WithEvents. It holds
    ''' Nothing until assigned, and any event its type raises cannot be handled through a Handles
    ''' clause naming it.
    ''' </summary>
    Private mobjPayCheque As clsGXPayCheques
    ''' <summary>
    ''' The employee object is held apart from the pay cheque object, and nothing in these
    ''' declarations ties one to the other. Code that reads both has to assign both first, or check
    ''' each for Nothing on its own.
    ''' </summary>
    Private mobjEmployee As clsGXEmployees
    ''' <summary>
    ''' This is a non-generic ICollection, so each item comes back as Object and needs a cast before
    ''' its members can be used. ICollection has Count but no indexer, so items are reached only by
    ''' enumeration, and its order is whatever the collection's enumerator gives.
    ''' </summary>
    Private mobjDetails As ICollection
End Class
