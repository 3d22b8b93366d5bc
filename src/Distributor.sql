-- Distributor.mdb schema (SQLite stand-in for the Access file; see DESIGN.md "Database").
-- Empty tables only (but the first user): the program's own forms create the rows, the per-commodity tables
-- <Commodity> (SetOpening/NonSetOpening) and the run-time tables (<C>Temp, SaleRegTemp, ...).
-- Columns stand in the order the code reads/inserts them by position.
-- Rules: every TEXT column is COLLATE NOCASE (Access compares and sorts text case-insensitively);
-- numbers are NUMBER (numeric affinity, read back as Double); dates are TEXT 'dd-MM-yyyy'.
-- Keys only where the code reports a failed insert as a duplicate ("Already Exist ...").

-- Users (login, userHandle; MainMenu Tools>Refresh sets useStatus).
CREATE TABLE PASSWORD (UserId NUMBER, UserName TEXT COLLATE NOCASE, Password TEXT COLLATE NOCASE,
  UserType TEXT COLLATE NOCASE, useStatus TEXT COLLATE NOCASE);
-- The first user, so that login lets someone in to add the others (change its password in User Handle).
INSERT INTO PASSWORD VALUES (1, 'admin', 'admin', 'admin', 'n');

-- Commodities. Commodity names are also table and column names.
CREATE TABLE Commo (Commodity TEXT COLLATE NOCASE, Rate NUMBER, OpeningQty NUMBER, OpeningDate TEXT COLLATE NOCASE);
CREATE TABLE NonCommo (Commodity TEXT COLLATE NOCASE, Rate NUMBER, OpeningQty NUMBER, OpeningDate TEXT COLLATE NOCASE,
  Unit TEXT COLLATE NOCASE);
CREATE TABLE CommoMonth (Commodity TEXT COLLATE NOCASE, Qty NUMBER, OpeningQty NUMBER, OpeningDate TEXT COLLATE NOCASE);
CREATE TABLE CommoYear (Commodity TEXT COLLATE NOCASE, Qty NUMBER, OpeningQty NUMBER, OpeningDate TEXT COLLATE NOCASE);

-- Dealers (DealerMR); col 5 goes into the memo's "Order No. & Date".
CREATE TABLE dealer (DealerCode TEXT COLLATE NOCASE, Block TEXT COLLATE NOCASE, Dname TEXT COLLATE NOCASE,
  Daddress TEXT COLLATE NOCASE, Phone TEXT COLLATE NOCASE, OrderNo TEXT COLLATE NOCASE);

-- PDS cash memos. MemoNo = busi*10000+serial. BalanceQty showBal (hidden) sums RiceQty... from
-- MemoMaster: those columns would break the 14-value inserts, so they are left out.
CREATE TABLE MemoMaster (MemoNo NUMBER PRIMARY KEY, MemoDate TEXT COLLATE NOCASE, forMonth TEXT COLLATE NOCASE,
  forWeek TEXT COLLATE NOCASE, DealerCode TEXT COLLATE NOCASE, Block TEXT COLLATE NOCASE,
  IndentNoDate TEXT COLLATE NOCASE, Truck TEXT COLLATE NOCASE, ChequeNo TEXT COLLATE NOCASE,
  ChequeDate TEXT COLLATE NOCASE, MemoStatus TEXT COLLATE NOCASE, MemoRemark TEXT COLLATE NOCASE,
  Dname TEXT COLLATE NOCASE, Daddress TEXT COLLATE NOCASE);
CREATE TABLE MemoItem (MemoNo NUMBER, Commodity TEXT COLLATE NOCASE, Qty NUMBER, Rate NUMBER, Amount NUMBER, Bag NUMBER);
CREATE TABLE MemoItemTem (Commodity TEXT COLLATE NOCASE, Qty NUMBER, Rate NUMBER, Amount NUMBER, Bag NUMBER);
-- Advice lists: plain tables, settled for the visible jobs. They insert 9 values by position
-- (Save for Cash Memo, AdvisedEntry.vb:455, NonAdvisedEntry.vb:395), update Qty/NoOfWeek (Adjust),
-- delete (AdvisedList) and read the rest by name. showItem's Rate and Amount (AdvisedEntry.vb:517,
-- AdvisedList.vb:52, NonAdvisedEntry.vb:452) get no column: no visible job reaches showItem (never
-- called, or only from AdvisedList's orphan Button2_Click), and the 9-value inserts named above leave
-- no room for two more columns.
-- FromDate holds cSCF ("NA" or order no. & date; cdate gives NULL for those, so AdvisedList's
-- period list skips them); ToDate is always 'NA'. The key makes a second save of a week fail
-- ("Already Exist Advice List of the Week.").
CREATE TABLE MemoAdvItem (forMonth TEXT COLLATE NOCASE, forWeek TEXT COLLATE NOCASE, DealerCode TEXT COLLATE NOCASE,
  Commodity TEXT COLLATE NOCASE, Qty NUMBER, NoOfWeek NUMBER, FromDate TEXT COLLATE NOCASE,
  Block TEXT COLLATE NOCASE, ToDate TEXT COLLATE NOCASE, UNIQUE (forMonth, forWeek, DealerCode, Commodity));
CREATE TABLE NonMemoAdvItem (forMonth TEXT COLLATE NOCASE, forWeek TEXT COLLATE NOCASE, DealerCode TEXT COLLATE NOCASE,
  Commodity TEXT COLLATE NOCASE, Qty NUMBER, NoOfWeek NUMBER, FromDate TEXT COLLATE NOCASE,
  Block TEXT COLLATE NOCASE, ToDate TEXT COLLATE NOCASE, UNIQUE (forMonth, forWeek, DealerCode, Commodity));

-- Non-PDS memos. Takes MemoMaster's 14 columns (cashmemo_PRINT.vb:27 maps it slot by slot,
-- readers name MemoRemark/Truck/Dname...); NonCashMemo's SAVE writes all 14 (blanks but date).
CREATE TABLE NonMemoMaster (MemoNo NUMBER PRIMARY KEY, MemoDate TEXT COLLATE NOCASE, forMonth TEXT COLLATE NOCASE,
  forWeek TEXT COLLATE NOCASE, DealerCode TEXT COLLATE NOCASE, Block TEXT COLLATE NOCASE,
  IndentNoDate TEXT COLLATE NOCASE, Truck TEXT COLLATE NOCASE, ChequeNo TEXT COLLATE NOCASE,
  ChequeDate TEXT COLLATE NOCASE, MemoStatus TEXT COLLATE NOCASE, MemoRemark TEXT COLLATE NOCASE,
  Dname TEXT COLLATE NOCASE, Daddress TEXT COLLATE NOCASE);
CREATE TABLE NonMemoItem (MemoNo NUMBER, Commodity TEXT COLLATE NOCASE, Qty NUMBER, Rate NUMBER, Amount NUMBER,
  Unit TEXT COLLATE NOCASE);
CREATE TABLE NonMemoItemTem (Commodity TEXT COLLATE NOCASE, Qty NUMBER, Rate NUMBER, Amount NUMBER, Unit TEXT COLLATE NOCASE);
-- A second insert of one commodity must fail ("Duplicate Commodity", NonCashMemo.MemoEntry.vb).
CREATE TABLE dumy (Commodity TEXT COLLATE NOCASE);
CREATE UNIQUE INDEX dumyCommodity ON dumy (Commodity);
-- Memo print buffer: MemoMaster's 14 columns (insert ... select m.*), then the item and totals.
CREATE TABLE MemoPrint (MemoNo NUMBER, MemoDate TEXT COLLATE NOCASE, forMonth TEXT COLLATE NOCASE,
  forWeek TEXT COLLATE NOCASE, DealerCode TEXT COLLATE NOCASE, Block TEXT COLLATE NOCASE,
  IndentNoDate TEXT COLLATE NOCASE, Truck TEXT COLLATE NOCASE, ChequeNo TEXT COLLATE NOCASE,
  ChequeDate TEXT COLLATE NOCASE, MemoStatus TEXT COLLATE NOCASE, MemoRemark TEXT COLLATE NOCASE,
  Dname TEXT COLLATE NOCASE, Daddress TEXT COLLATE NOCASE, Commodity TEXT COLLATE NOCASE, Qty NUMBER,
  Rate NUMBER, Amount NUMBER, Bag NUMBER, tQtyRice NUMBER, tQtyWheat NUMBER, tQtySugar NUMBER, tQtyAtta NUMBER);

-- Non-PDS purchases (NonPurch), read by DoRepo's non-PDS arrival report.
CREATE TABLE NonPurMaster (PurchaseNo NUMBER, PurchaseDate TEXT COLLATE NOCASE, RecMemoNo TEXT COLLATE NOCASE,
  RecMemoDate TEXT COLLATE NOCASE, MemoRemark TEXT COLLATE NOCASE, Supplier TEXT COLLATE NOCASE);
CREATE TABLE NonPurItem (PurchaseNo NUMBER, Commodity TEXT COLLATE NOCASE, Unit TEXT COLLATE NOCASE, Qty NUMBER);

-- Delivery orders (IndentReg D.O. entry). Fixed by position: 0 DOno, 1 DOdate, 3 GoDown,
-- 4 Commodity, 5 QtyAlloted, 10 and 11 numbers (RateChange.vb:995-1012); the rest follows the
-- D.O. panel (rate, amount, rebate to distributor/dealer, net, SCFSOrderNo = dScf, FCI RO = fci).
CREATE TABLE DoMaster (DOno TEXT COLLATE NOCASE, DOdate TEXT COLLATE NOCASE, DOmonth TEXT COLLATE NOCASE,
  GoDown TEXT COLLATE NOCASE, Commodity TEXT COLLATE NOCASE, QtyAlloted NUMBER, Rate NUMBER, Amount NUMBER,
  DistriRate NUMBER, DistriAmt NUMBER, DealerRate NUMBER, DealerAmt NUMBER, TotalRebate NUMBER, NetAmt NUMBER,
  SCFSOrderNo TEXT COLLATE NOCASE, FciRoDate TEXT COLLATE NOCASE);
-- Read only (schemePrintAmt); nothing fills it. Taken as a copy of DoMaster.
CREATE TABLE DoMasterTemp (DOno TEXT COLLATE NOCASE, DOdate TEXT COLLATE NOCASE, DOmonth TEXT COLLATE NOCASE,
  GoDown TEXT COLLATE NOCASE, Commodity TEXT COLLATE NOCASE, QtyAlloted NUMBER, Rate NUMBER, Amount NUMBER,
  DistriRate NUMBER, DistriAmt NUMBER, DealerRate NUMBER, DealerAmt NUMBER, TotalRebate NUMBER, NetAmt NUMBER,
  SCFSOrderNo TEXT COLLATE NOCASE, FciRoDate TEXT COLLATE NOCASE);
-- QtyLifted is col 4 (IndentReg.DoEntryAndReports.vb aa.* reads).
CREATE TABLE DoQtyLifted (DOno TEXT COLLATE NOCASE, LiftDate TEXT COLLATE NOCASE, LiftTime TEXT COLLATE NOCASE,
  Truck TEXT COLLATE NOCASE, QtyLifted NUMBER, NoOfBag NUMBER);
CREATE TABLE DoAmtDeposit (DOno TEXT COLLATE NOCASE, DepositDate TEXT COLLATE NOCASE, BankName TEXT COLLATE NOCASE,
  ChequeNo TEXT COLLATE NOCASE, AmtDeposit NUMBER);

-- Transport rates (RateChange). RateDealer col 6 is always ''; named RatePerQtl (DoRepo.vb:317).
CREATE TABLE RateDealer (DealerCode TEXT COLLATE NOCASE PRIMARY KEY, Distance NUMBER, FreightRate NUMBER,
  LoadingRate NUMBER, UnloadingRate NUMBER, EntryDate TEXT COLLATE NOCASE, RatePerQtl NUMBER);
CREATE TABLE RateGodown (GoDown TEXT COLLATE NOCASE PRIMARY KEY, Distance NUMBER, FreightRate NUMBER,
  LoadingRate NUMBER, UnloadingRate NUMBER, EntryDate TEXT COLLATE NOCASE);

-- Transfers (TransferQ, TransWithDistri).
CREATE TABLE TransferQty (TranNo NUMBER, SDate TEXT COLLATE NOCASE, STime TEXT COLLATE NOCASE,
  NormFromCommodity TEXT COLLATE NOCASE, NormToCommodity TEXT COLLATE NOCASE, Qty NUMBER);
CREATE TABLE ReceiveQty (TranNo NUMBER, SDate TEXT COLLATE NOCASE, STime TEXT COLLATE NOCASE,
  NormFromCommodity TEXT COLLATE NOCASE, NormToCommodity TEXT COLLATE NOCASE, Qty NUMBER);
CREATE TABLE TransferDtoD (TranNo NUMBER, TranType TEXT COLLATE NOCASE, SDate TEXT COLLATE NOCASE,
  OrderNo TEXT COLLATE NOCASE, Distributor TEXT COLLATE NOCASE, Commodity TEXT COLLATE NOCASE, Qty NUMBER,
  Rate NUMBER, Amount NUMBER, Vehicle TEXT COLLATE NOCASE, TransportCost NUMBER, Remark TEXT COLLATE NOCASE,
  Address TEXT COLLATE NOCASE);

-- Adjustments: no insert in src (Update Old Entry rewrites DealerCode and Dname). The grid click
-- takes cell 18 as SlNo (BalanceQty.vb:239), so SlNo is col 18, after the header and the form's
-- 13 quantities (q0..q12, Balance's order).
CREATE TABLE AdjuMaster (AdjuDate TEXT COLLATE NOCASE, forMonth TEXT COLLATE NOCASE, forWeek TEXT COLLATE NOCASE,
  DealerCode TEXT COLLATE NOCASE, Dname TEXT COLLATE NOCASE, AAY_ATTA NUMBER, AAY_RICE NUMBER, AAY_WHEAT NUMBER,
  PHH_ATTA NUMBER, PHH_RICE NUMBER, PHH_WHEAT NUMBER, RKSY_I_RICE NUMBER, RKSY_I_WHEAT NUMBER,
  RKSY_II_RICE NUMBER, RKSY_II_WHEAT NUMBER, AAY_SUGAR NUMBER, SPECIAL_COUPON_WHEAT NUMBER,
  SPECIAL_COUPON_RICE NUMBER, SlNo NUMBER);
-- Returns: no writer in src; laid out like RetuMasterPrint.
CREATE TABLE RetuMaster (RetuDate TEXT COLLATE NOCASE, DealerCode TEXT COLLATE NOCASE, forMonth TEXT COLLATE NOCASE,
  RiceBag NUMBER, RiceQty NUMBER, WheatBag NUMBER, WheatQty NUMBER, PhhAttaQty NUMBER, AayAttaQty NUMBER, SugarQty NUMBER);
CREATE TABLE RetuMasterPrint (RetuDate TEXT COLLATE NOCASE, DealerCode TEXT COLLATE NOCASE, ForMonth TEXT COLLATE NOCASE,
  RiceBag NUMBER, RiceQty NUMBER, WheatBag NUMBER, WheatQty NUMBER, PhhAttaQty NUMBER, AayAttaQty NUMBER, SugarQty NUMBER);
-- Balance: 22 values per insert (BalanceQty.vb:941). Note1/Status/Daddress are set by name
-- afterwards; Daddress is col 3 (inserted with the Block, then overwritten by the heading).
CREATE TABLE Balance (Particular TEXT COLLATE NOCASE, DealerCode TEXT COLLATE NOCASE, Dname TEXT COLLATE NOCASE,
  Daddress TEXT COLLATE NOCASE, forMonth TEXT COLLATE NOCASE, forWeek TEXT COLLATE NOCASE, AAY_ATTA NUMBER,
  AAY_RICE NUMBER, AAY_WHEAT NUMBER, PHH_ATTA NUMBER, PHH_RICE NUMBER, PHH_WHEAT NUMBER, RKSY_I_RICE NUMBER,
  RKSY_I_WHEAT NUMBER, RKSY_II_RICE NUMBER, RKSY_II_WHEAT NUMBER, AAY_SUGAR NUMBER, SPECIAL_COUPON_WHEAT NUMBER,
  SPECIAL_COUPON_RICE NUMBER, Total NUMBER, Note1 TEXT COLLATE NOCASE, Status TEXT COLLATE NOCASE);

-- Sale registers. The pair columns are the 12 PDS commodities the code hard-codes
-- (SaleReg.MonthlySales.vb:278, checkRegister.vb:514), in Commo order (order by Commodity).
-- SaleRegHead/SaleRegSumm take 1+2n / 3+2n values for n Commo rows: made here for n = 0;
-- SetOpening adds 2 columns to each per new commodity (and a SaleReg pair / checkReg column
-- for a commodity outside the 12).
CREATE TABLE SaleReg (MemoDate TEXT COLLATE NOCASE, MemoNo NUMBER, DealerCode TEXT COLLATE NOCASE,
  IndentNoDate TEXT COLLATE NOCASE, MonthWeek TEXT COLLATE NOCASE, TrackNo TEXT COLLATE NOCASE,
  NoOfHead TEXT COLLATE NOCASE, DealerName TEXT COLLATE NOCASE, DealerAddress TEXT COLLATE NOCASE,
  AAY_ATTA_Qty NUMBER, AAY_ATTA_Amount NUMBER, AAY_RICE_Qty NUMBER, AAY_RICE_Amount NUMBER,
  AAY_SUGAR_Qty NUMBER, AAY_SUGAR_Amount NUMBER, AAY_WHEAT_Qty NUMBER, AAY_WHEAT_Amount NUMBER,
  PHH_ATTA_Qty NUMBER, PHH_ATTA_Amount NUMBER, PHH_RICE_Qty NUMBER, PHH_RICE_Amount NUMBER,
  PHH_WHEAT_Qty NUMBER, PHH_WHEAT_Amount NUMBER, RKSY_I_RICE_Qty NUMBER, RKSY_I_RICE_Amount NUMBER,
  RKSY_I_WHEAT_Qty NUMBER, RKSY_I_WHEAT_Amount NUMBER, RKSY_II_RICE_Qty NUMBER, RKSY_II_RICE_Amount NUMBER,
  RKSY_II_WHEAT_Qty NUMBER, RKSY_II_WHEAT_Amount NUMBER, SPHH_SUGAR_Qty NUMBER, SPHH_SUGAR_Amount NUMBER);
CREATE TABLE SaleRegHead (Period TEXT COLLATE NOCASE);
CREATE TABLE SaleRegSumm (DealerCode TEXT COLLATE NOCASE, DealerName TEXT COLLATE NOCASE,
  DealerAddress TEXT COLLATE NOCASE);
-- Filled by "insert into SaleRegprint select * from SaleRegTemp" (SaleReg.PeriodReports.vb:199 layout).
CREATE TABLE SaleRegPrint (DealerCode TEXT COLLATE NOCASE, DName TEXT COLLATE NOCASE, DAddress TEXT COLLATE NOCASE,
  NFSA NUMBER, Additional NUMBER, Period TEXT COLLATE NOCASE);
-- Check register: SaleRegTemp's layout (checkRegister.vb:169), one text column per commodity.
CREATE TABLE checkReg (MemoDate TEXT COLLATE NOCASE, MemoNo NUMBER, DealerCode TEXT COLLATE NOCASE,
  Block TEXT COLLATE NOCASE, DName TEXT COLLATE NOCASE, MonthWeek TEXT COLLATE NOCASE, AAY_ATTA TEXT COLLATE NOCASE,
  AAY_RICE TEXT COLLATE NOCASE, AAY_SUGAR TEXT COLLATE NOCASE, AAY_WHEAT TEXT COLLATE NOCASE,
  PHH_ATTA TEXT COLLATE NOCASE, PHH_RICE TEXT COLLATE NOCASE, PHH_WHEAT TEXT COLLATE NOCASE,
  RKSY_I_RICE TEXT COLLATE NOCASE, RKSY_I_WHEAT TEXT COLLATE NOCASE, RKSY_II_RICE TEXT COLLATE NOCASE,
  RKSY_II_WHEAT TEXT COLLATE NOCASE, SPHH_SUGAR TEXT COLLATE NOCASE);
-- Non-PDS registers: widths follow NonCommo (n rows). Made here for n = 0; for each new row
-- NonSetOpening adds NonSaleReg <C>_Qty, <C>_Amount and 2 columns each to NonSaleRegHead
-- (1+2n) and NonSaleRegSumm (3+2n: tQty<n>, tAmount<n>, named by NonSaleReg.VB:1205).
CREATE TABLE NonSaleReg (MemoDate TEXT COLLATE NOCASE, MemoNo NUMBER, DealerCode TEXT COLLATE NOCASE,
  IndentNoDate TEXT COLLATE NOCASE, MonthWeek TEXT COLLATE NOCASE, TrackNo TEXT COLLATE NOCASE,
  NoOfHead TEXT COLLATE NOCASE, DealerName TEXT COLLATE NOCASE, DealerAddress TEXT COLLATE NOCASE);
CREATE TABLE NonSaleRegHead (Period TEXT COLLATE NOCASE);
CREATE TABLE NonSaleRegSumm (DealerCode TEXT COLLATE NOCASE, DealerName TEXT COLLATE NOCASE,
  DealerAddress TEXT COLLATE NOCASE);

-- Stock report work table (StockReg, NonStockReg): 14 values per insert.
CREATE TABLE CommoStockTemp (Commodity TEXT COLLATE NOCASE, SDate TEXT COLLATE NOCASE, Opening NUMBER,
  Received NUMBER, Total NUMBER, Sale NUMBER, Shortage NUMBER, Closing NUMBER, FromDate TEXT COLLATE NOCASE,
  ToDate TEXT COLLATE NOCASE, InTransfer NUMBER, FromCommo TEXT COLLATE NOCASE, OutTransfer NUMBER,
  ToCommo TEXT COLLATE NOCASE);
-- Transport print buffer: 13 columns as TruckReport.DeliveryCharges.vb:249 inserts them (DoRepo.vb:392/405,
-- dead code, give only 9 values and would fail).
CREATE TABLE RateAmtTemp (iName TEXT COLLATE NOCASE, Qty NUMBER, Amount NUMBER, Rate NUMBER, Charge NUMBER,
  LoadingRate NUMBER, LoadingCharge NUMBER, UnloadingRate NUMBER, UnloadingCharge NUMBER,
  FromDate TEXT COLLATE NOCASE, ToDate TEXT COLLATE NOCASE, Title TEXT COLLATE NOCASE, Remark TEXT COLLATE NOCASE);
-- Rebate bills (RateChange). Qty<n>/Amt<n> default 0: TotalQty sums all 15 and a commodity a
-- dealer did not take is never updated.
CREATE TABLE RebateBill (DealerCode TEXT COLLATE NOCASE, DealerName TEXT COLLATE NOCASE,
  DealerAddress TEXT COLLATE NOCASE, Distance NUMBER, Slab TEXT COLLATE NOCASE, BeyondDistance NUMBER,
  TrRatePerQtl NUMBER, Com1 TEXT COLLATE NOCASE, Com2 TEXT COLLATE NOCASE, Com3 TEXT COLLATE NOCASE,
  Com4 TEXT COLLATE NOCASE, Com5 TEXT COLLATE NOCASE, Com6 TEXT COLLATE NOCASE, Com7 TEXT COLLATE NOCASE,
  Com8 TEXT COLLATE NOCASE, Com9 TEXT COLLATE NOCASE, Com10 TEXT COLLATE NOCASE, Com11 TEXT COLLATE NOCASE,
  Com12 TEXT COLLATE NOCASE, Com13 TEXT COLLATE NOCASE, Com14 TEXT COLLATE NOCASE, Com15 TEXT COLLATE NOCASE,
  Qty1 NUMBER DEFAULT 0, Qty2 NUMBER DEFAULT 0, Qty3 NUMBER DEFAULT 0, Qty4 NUMBER DEFAULT 0, Qty5 NUMBER DEFAULT 0,
  Qty6 NUMBER DEFAULT 0, Qty7 NUMBER DEFAULT 0, Qty8 NUMBER DEFAULT 0, Qty9 NUMBER DEFAULT 0, Qty10 NUMBER DEFAULT 0,
  Qty11 NUMBER DEFAULT 0, Qty12 NUMBER DEFAULT 0, Qty13 NUMBER DEFAULT 0, Qty14 NUMBER DEFAULT 0, Qty15 NUMBER DEFAULT 0,
  Amt1 NUMBER DEFAULT 0, Amt2 NUMBER DEFAULT 0, Amt3 NUMBER DEFAULT 0, Amt4 NUMBER DEFAULT 0, Amt5 NUMBER DEFAULT 0,
  Amt6 NUMBER DEFAULT 0, Amt7 NUMBER DEFAULT 0, Amt8 NUMBER DEFAULT 0, Amt9 NUMBER DEFAULT 0, Amt10 NUMBER DEFAULT 0,
  Amt11 NUMBER DEFAULT 0, Amt12 NUMBER DEFAULT 0, Amt13 NUMBER DEFAULT 0, Amt14 NUMBER DEFAULT 0, Amt15 NUMBER DEFAULT 0,
  TotalQty NUMBER, Amount NUMBER, Period TEXT COLLATE NOCASE, MonthWeek TEXT COLLATE NOCASE,
  Rem1 TEXT COLLATE NOCASE, Rem2 TEXT COLLATE NOCASE);
-- 24 values per insert (RateChange.vb:1068): per slab 1-4 the dealer count, qty and amount.
CREATE TABLE RebateBillDO (Inword TEXT COLLATE NOCASE, Rem1 TEXT COLLATE NOCASE, Rem2 TEXT COLLATE NOCASE,
  DOmonth TEXT COLLATE NOCASE, Period TEXT COLLATE NOCASE, Commodity TEXT COLLATE NOCASE, AllotedQty NUMBER,
  TotalQty NUMBER, Dealers1 NUMBER, Qty1 NUMBER, Amt1 NUMBER, Dealers2 NUMBER, Qty2 NUMBER, Amt2 NUMBER,
  Dealers3 NUMBER, Qty3 NUMBER, Amt3 NUMBER, Dealers4 NUMBER, Qty4 NUMBER, Amt4 NUMBER, TotalAmt NUMBER,
  Rem3 TEXT COLLATE NOCASE, Rem4 TEXT COLLATE NOCASE, Rem5 TEXT COLLATE NOCASE);
