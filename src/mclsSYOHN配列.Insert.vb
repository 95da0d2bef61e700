Option Strict Off
Option Explicit On

Imports Oracle.DataAccess.Client

Partial Public Class mclsSYOHN配列

    ''' <summary>
    ''' Inserts one row into SYOHN from the current field values of this instance. It returns the
    ''' Boolean result of FncSQL_write_Exec_No. Every field must be set before the call, because
    ''' each one is read once below when the parameter values are assigned. The column list, the
    ''' placeholder list and the Parameters.Add calls each hold 127 entries in the same order. A
    ''' column that is added or dropped has to change in all of them at the same position, and also
    ''' in the declaration, constructor, direction and value lines.
    ''' </summary>
    Public Function FncSyohn_InSert配列() As Boolean

        ' This True is replaced at the end by the result of FncSQL_write_Exec_No. If any step
        ' before that throws, the exception leaves the function and this value is never returned.
        FncSyohn_InSert配列 = True

        ' The command gets no connection or command text here. It carries only the parameters, and
        ' the SQL text goes separately as strsql to FncSQL_write_Exec_No.
        Dim cmSQL As New OracleCommand

        'SQLの生成

        Dim strsql As String = ""
        ' Starts the statement text from an empty string so that INSERT INTO SYOHN is the first
        ' thing in it. Everything after this is built by appending, and strsql is not read until
        ' it is passed to FncSQL_write_Exec_No at the end.
        strsql = ""
        ' Every fragment starts with a space or a comma, so names never run together when the
        ' pieces are joined. This holds even where a fragment such as " ,KIKAKCD1" has no trailing
        ' space. The column order set here is the order every later list must follow.
        strsql = strsql & "INSERT INTO SYOHN ("
        ' KAISYA is the only column fragment without a leading comma, because it directly follows
        ' the opening parenthesis. A column placed ahead of it must take this bare form, and
        ' KAISYA must then get a comma, or the list gains a stray comma or loses one.
        strsql = strsql & "  KAISYA  "
        strsql = strsql & " ,TENPO   "
        ' CD and SCD are columns 3 and 4. Their parameters are two of the three created as Int64,
        ' so these positions must keep lining up with those Int64 parameters in the Add list.
        strsql = strsql & " ,CD      "
        strsql = strsql & " ,SCD     "
        strsql = strsql & " ,NM      "
        ' NM, KANA and KIKAKU fill columns 5 to 7. They are the first of the columns whose
        ' parameters are created as Varchar2; the columns around them are numeric.
        strsql = strsql & " ,KANA    "
        strsql = strsql & " ,KIKAKU  "
        strsql = strsql & " ,BUMON   "
        strsql = strsql & " ,MAKER   "
        ' CLASS is the 10th column, so its value must be the 10th parameter added; that parameter
        ' is held in CLASS_Renamed.
        strsql = strsql & " ,CLASS   "
        ' REPOT is column 11, the first after CLASS. Counting fragments from the top is how a
        ' position in this list is matched against the same position in the placeholder list and
        ' the Add list.
        strsql = strsql & " ,REPOT   "
        strsql = strsql & " ,HINBAN  "
        strsql = strsql & " ,COLOR   "
        strsql = strsql & " ,SSIZE   "
        ' URITAX through TANABAN are columns 15 to 23. Their nine parameters are all created as
        ' Int32, one after another.
        strsql = strsql & " ,URITAX  "
        strsql = strsql & " ,SIRTAX  "
        strsql = strsql & " ,ITAK    "
        strsql = strsql & " ,SETKUB  "
        strsql = strsql & " ,NKUBN1  "
        strsql = strsql & " ,NKUBN2  "
        strsql = strsql & " ,PBAISU  "
        strsql = strsql & " ,MIX     "
        strsql = strsql & " ,TANABAN "
        ' TANTO is column 24. It is the third and last column whose parameter is created as Int64.
        strsql = strsql & " ,TANTO   "
        strsql = strsql & " ,SYUKYU  "
        ' DOSUU, YOURYOU and IRISUU (columns 26 to 28) open the first run of Decimal-bound values.
        ' TANI at column 29 goes back to Int32.
        strsql = strsql & " ,DOSUU   "
        strsql = strsql & " ,YOURYOU "
        strsql = strsql & " ,IRISUU  "
        strsql = strsql & " ,TANI    "
        strsql = strsql & " ,TEIKA   "
        strsql = strsql & " ,IDKIN   "
        ' SIIRE is column 32 and is bound as Int32. The four columns after it, UKINS to DKIN, are
        ' Decimal. The same shape repeats for SIIRE1 at column 41 and SIIRE2 at column 46, each
        ' followed by four Decimal columns with the matching suffix.
        strsql = strsql & " ,SIIRE   "
        strsql = strsql & " ,UKINS   "
        strsql = strsql & " ,UKIN    "
        strsql = strsql & " ,DKINS   "
        strsql = strsql & " ,DKIN    "
        ' TUKINS to TDKIN are columns 37 to 40, four Decimal values in S-then-plain pairs. Unlike
        ' the suffixed groups that follow, they have no SIIRE column in front of them.
        strsql = strsql & " ,TUKINS  "
        strsql = strsql & " ,TUKIN   "
        strsql = strsql & " ,TDKINS  "
        strsql = strsql & " ,TDKIN   "
        strsql = strsql & " ,SIIRE1  "
        strsql = strsql & " ,UKINS1  "
        strsql = strsql & " ,UKIN1   "
        strsql = strsql & " ,DKINS1  "
        strsql = strsql & " ,DKIN1   "
        strsql = strsql & " ,SIIRE2  "
        strsql = strsql & " ,UKINS2  "
        strsql = strsql & " ,UKIN2   "
        strsql = strsql & " ,DKINS2  "
        strsql = strsql & " ,DKIN2   "
        ' KUKIN1 to KUKIN3 are columns 51 to 53. They close the long Decimal stretch that began at
        ' TEIKA, apart from the Int32 SIIRE columns inside it.
        strsql = strsql & " ,KUKIN1  "
        strsql = strsql & " ,KUKIN2  "
        strsql = strsql & " ,KUKIN3  "
        ' UDATE, SSDATE and ESDATE are columns 54 to 56 and are integer-bound. COLONO, SIZENO and
        ' KISETU follow as columns 57 to 59, also as Int32.
        strsql = strsql & " ,UDATE   "
        strsql = strsql & " ,SSDATE  "
        strsql = strsql & " ,ESDATE  "
        strsql = strsql & " ,COLONO  "
        strsql = strsql & " ,SIZENO  "
        strsql = strsql & " ,KISETU  "
        ' GENKA and PRES are columns 60 and 61. Their parameters are created as Decimal, and their
        ' values come from the fields mintGENKA and mintPRES.
        strsql = strsql & " ,GENKA   "
        strsql = strsql & " ,PRES    "
        ' KIKAKCD1 to KIKAKCD6 (columns 62 to 67) have no trailing padding. The following
        ' fragment's leading space is what keeps each name apart from the next comma.
        strsql = strsql & " ,KIKAKCD1"
        strsql = strsql & " ,KIKAKCD2"
        strsql = strsql & " ,KIKAKCD3"
        strsql = strsql & " ,KIKAKCD4"
        strsql = strsql & " ,KIKAKCD5"
        strsql = strsql & " ,KIKAKCD6"
        ' HINKUBN1 and HINKUBN2 are columns 68 and 69, both Int32. ZKOSU, ZDKEI and ZUKEI after
        ' them (70 to 72) are Decimal.
        strsql = strsql & " ,HINKUBN1"
        strsql = strsql & " ,HINKUBN2"
        strsql = strsql & " ,ZKOSU   "
        strsql = strsql & " ,ZDKEI   "
        strsql = strsql & " ,ZUKEI   "
        ' OPEN1 is column 73. It is a Varchar2 value set between numeric neighbours, so a
        ' one-place shift around here would pair text with a numeric column.
        strsql = strsql & " ,OPEN1   "
        ' KINKYU and KDATE are columns 74 and 75. The twenty HUkin columns begin right after them
        ' at 76.
        strsql = strsql & " ,KINKYU "
        strsql = strsql & " ,KDATE "
        ' Oracle folds unquoted identifiers to upper case, so HUkin1 here names the column HUKIN1.
        ' The mixed case has no effect on the SQL.
        strsql = strsql & " ,HUkin1    "
        strsql = strsql & " ,HUkin1S   "
        strsql = strsql & " ,HUkin2    "
        strsql = strsql & " ,HUkin2S   "
        strsql = strsql & " ,HUkin3    "
        strsql = strsql & " ,HUkin3S   "
        strsql = strsql & " ,HUkin4    "
        strsql = strsql & " ,HUkin4S   "
        strsql = strsql & " ,HUkin5    "
        strsql = strsql & " ,HUkin5S   "
        strsql = strsql & " ,HUkin6    "
        strsql = strsql & " ,HUkin6S   "
        strsql = strsql & " ,HUkin7    "
        strsql = strsql & " ,HUkin7S   "
        strsql = strsql & " ,HUkin8    "
        strsql = strsql & " ,HUkin8S   "
        strsql = strsql & " ,HUkin9    "
        strsql = strsql & " ,HUkin9S   "
        strsql = strsql & " ,HUkin10   "
        strsql = strsql & " ,HUkin10S  "
        ' HTDATE is column 96, the first column after the HUkin pairs. It and SMDATE at 97 are
        ' bound as Int32.
        strsql = strsql & " ,HTDATE "
        strsql = strsql & " ,SMDATE "
        ' MEMO is column 98. The other text columns further on are GAZOU at 102, MEMO2 and MEMO3
        ' at 110 and 111, and PGMID at 127.
        strsql = strsql & " ,MEMO "
        strsql = strsql & " ,NBRITU "
        strsql = strsql & " ,HMINSUU "
        strsql = strsql & " ,HMAXSUU "
        strsql = strsql & " ,GAZOU "
        ' HINBAN_N and COLOR_N are columns 103 and 104 and are bound as Int32. HINBAN and COLOR at
        ' columns 12 and 13 are Varchar2, so the _N columns do not share the type of the
        ' unsuffixed ones.
        strsql = strsql & " ,HINBAN_N "
        strsql = strsql & " ,COLOR_N "
        strsql = strsql & " ,HKOSU "
        strsql = strsql & " ,HCDATE "
        strsql = strsql & " ,BHDATE "
        strsql = strsql & " ,MENKUBN "
        strsql = strsql & " ,FPOINT "
        ' MEMO2 and MEMO3 are columns 110 and 111. The three TAXNO columns follow directly after
        ' them.
        strsql = strsql & " ,MEMO2 "
        strsql = strsql & " ,MEMO3 "
        strsql = strsql & " ,TAXNO_D "
        strsql = strsql & " ,TAXNO "
        strsql = strsql & " ,TAXNO2 "
        ' The six _K2 columns (115 to 120) reuse the UKINS/UKIN names from columns 33/34, 42/43
        ' and 47/48 with a _K2 suffix, in the same S-then-plain order. Each has its own parameter
        ' and its own mdec field.
        strsql = strsql & " ,UKINS_K2 "
        strsql = strsql & " ,UKIN_K2 "
        strsql = strsql & " ,UKINS1_K2 "
        strsql = strsql & " ,UKIN1_K2 "
        strsql = strsql & " ,UKINS2_K2 "
        strsql = strsql & " ,UKIN2_K2 "
        ' SETDATE, HENDATE, DELDATE, KOSDATE and KOSTIME are integer-bound like the other
        ' date-named columns. They are filled from instance fields, so the caller decides these
        ' values.
        strsql = strsql & " ,SETDATE "
        strsql = strsql & " ,HENDATE "
        strsql = strsql & " ,DELDATE "
        strsql = strsql & " ,KOSDATE "
        strsql = strsql & " ,KOSTIME "
        strsql = strsql & " ,TNMTNO  "
        ' PGMID is the last column and takes no trailing comma. The list is closed by the VALUES
        ' fragment that follows, which begins with the closing parenthesis.
        strsql = strsql & " ,PGMID   "
        ' The placeholder list must name the same 127 columns in the same order as the column list
        ' above, because the n-th value fills the n-th column. A colon marks an Oracle bind
        ' variable.
        strsql = strsql & "  )  VALUES  ( "
        ' Like KAISYA in the column list, the first placeholder has no leading comma. Any change
        ' to which column comes first must be made in both lists.
        strsql = strsql & "  :KAISYA  "
        ' Each placeholder repeats its column name with a colon in front. Under positional
        ' binding, the spelling is not what links a value to it; the position is. Renaming a
        ' placeholder alone therefore changes no binding.
        strsql = strsql & " ,:TENPO   "
        strsql = strsql & " ,:CD      "
        strsql = strsql & " ,:SCD     "
        strsql = strsql & " ,:NM      "
        strsql = strsql & " ,:KANA    "
        strsql = strsql & " ,:KIKAKU  "
        strsql = strsql & " ,:BUMON   "
        strsql = strsql & " ,:MAKER   "
        strsql = strsql & " ,:CLASS   "
        strsql = strsql & " ,:REPOT   "
        strsql = strsql & " ,:HINBAN  "
        strsql = strsql & " ,:COLOR   "
        strsql = strsql & " ,:SSIZE   "
        strsql = strsql & " ,:URITAX  "
        strsql = strsql & " ,:SIRTAX  "
        strsql = strsql & " ,:ITAK    "
        strsql = strsql & " ,:SETKUB  "
        strsql = strsql & " ,:NKUBN1  "
        strsql = strsql & " ,:NKUBN2  "
        strsql = strsql & " ,:PBAISU  "
        strsql = strsql & " ,:MIX     "
        strsql = strsql & " ,:TANABAN "
        strsql = strsql & " ,:TANTO   "
        strsql = strsql & " ,:SYUKYU  "
        strsql = strsql & " ,:DOSUU   "
        strsql = strsql & " ,:YOURYOU "
        strsql = strsql & " ,:IRISUU  "
        strsql = strsql & " ,:TANI    "
        strsql = strsql & " ,:TEIKA   "
        strsql = strsql & " ,:IDKIN   "
        strsql = strsql & " ,:SIIRE   "
        strsql = strsql & " ,:UKINS   "
        strsql = strsql & " ,:UKIN    "
        strsql = strsql & " ,:DKINS   "
        strsql = strsql & " ,:DKIN    "
        strsql = strsql & " ,:TUKINS  "
        strsql = strsql & " ,:TUKIN   "
        strsql = strsql & " ,:TDKINS  "
        strsql = strsql & " ,:TDKIN   "
        strsql = strsql & " ,:SIIRE1  "
        strsql = strsql & " ,:UKINS1  "
        strsql = strsql & " ,:UKIN1   "
        strsql = strsql & " ,:DKINS1  "
        strsql = strsql & " ,:DKIN1   "
        strsql = strsql & " ,:SIIRE2  "
        strsql = strsql & " ,:UKINS2  "
        strsql = strsql & " ,:UKIN2   "
        strsql = strsql & " ,:DKINS2  "
        strsql = strsql & " ,:DKIN2   "
        strsql = strsql & " ,:KUKIN1  "
        strsql = strsql & " ,:KUKIN2  "
        strsql = strsql & " ,:KUKIN3  "
        strsql = strsql & " ,:UDATE   "
        strsql = strsql & " ,:SSDATE  "
        strsql = strsql & " ,:ESDATE  "
        strsql = strsql & " ,:COLONO  "
        strsql = strsql & " ,:SIZENO  "
        strsql = strsql & " ,:KISETU  "
        strsql = strsql & " ,:GENKA   "
        strsql = strsql & " ,:PRES    "
        ' These six placeholders match columns 62 to 67 and have no trailing padding, the same as
        ' their column fragments.
        strsql = strsql & " ,:KIKAKCD1"
        strsql = strsql & " ,:KIKAKCD2"
        strsql = strsql & " ,:KIKAKCD3"
        strsql = strsql & " ,:KIKAKCD4"
        strsql = strsql & " ,:KIKAKCD5"
        strsql = strsql & " ,:KIKAKCD6"
        strsql = strsql & " ,:HINKUBN1"
        strsql = strsql & " ,:HINKUBN2"
        strsql = strsql & " ,:ZKOSU   "
        strsql = strsql & " ,:ZDKEI   "
        strsql = strsql & " ,:ZUKEI   "
        strsql = strsql & " ,:OPEN1   "
        strsql = strsql & " ,:KINKYU "
        strsql = strsql & " ,:KDATE "
        ' The HUkin placeholders keep the mixed case of the column fragments. With positional
        ' binding, only their order matters here, pair by pair from HUkin1 to HUkin10S.
        strsql = strsql & " ,:HUkin1    "
        strsql = strsql & " ,:HUkin1S   "
        strsql = strsql & " ,:HUkin2    "
        strsql = strsql & " ,:HUkin2S   "
        strsql = strsql & " ,:HUkin3    "
        strsql = strsql & " ,:HUkin3S   "
        strsql = strsql & " ,:HUkin4    "
        strsql = strsql & " ,:HUkin4S   "
        strsql = strsql & " ,:HUkin5    "
        strsql = strsql & " ,:HUkin5S   "
        strsql = strsql & " ,:HUkin6    "
        strsql = strsql & " ,:HUkin6S   "
        strsql = strsql & " ,:HUkin7    "
        strsql = strsql & " ,:HUkin7S   "
        strsql = strsql & " ,:HUkin8    "
        strsql = strsql & " ,:HUkin8S   "
        strsql = strsql & " ,:HUkin9    "
        strsql = strsql & " ,:HUkin9S   "
        strsql = strsql & " ,:HUkin10   "
        strsql = strsql & " ,:HUkin10S  "
        ' HTDATE is the 96th placeholder. From here to PGMID, the order must match the column list
        ' fragment for fragment.
        strsql = strsql & " ,:HTDATE "
        strsql = strsql & " ,:SMDATE "
        strsql = strsql & " ,:MEMO "
        strsql = strsql & " ,:NBRITU "
        strsql = strsql & " ,:HMINSUU "
        strsql = strsql & " ,:HMAXSUU "
        strsql = strsql & " ,:GAZOU "
        strsql = strsql & " ,:HINBAN_N "
        strsql = strsql & " ,:COLOR_N "
        strsql = strsql & " ,:HKOSU "
        strsql = strsql & " ,:HCDATE "
        strsql = strsql & " ,:BHDATE "
        strsql = strsql & " ,:MENKUBN "
        strsql = strsql & " ,:FPOINT "
        strsql = strsql & " ,:MEMO2 "
        strsql = strsql & " ,:MEMO3 "
        strsql = strsql & " ,:TAXNO_D "
        strsql = strsql & " ,:TAXNO "
        strsql = strsql & " ,:TAXNO2 "
        ' The six _K2 placeholders are positions 115 to 120, in the same S-then-plain order as
        ' their columns.
        strsql = strsql & " ,:UKINS_K2 "
        strsql = strsql & " ,:UKIN_K2 "
        strsql = strsql & " ,:UKINS1_K2 "
        strsql = strsql & " ,:UKIN1_K2 "
        strsql = strsql & " ,:UKINS2_K2 "
        strsql = strsql & " ,:UKIN2_K2 "
        strsql = strsql & " ,:SETDATE "
        strsql = strsql & " ,:HENDATE "
        strsql = strsql & " ,:DELDATE "
        strsql = strsql & " ,:KOSDATE "
        strsql = strsql & " ,:KOSTIME "
        strsql = strsql & " ,:TNMTNO  "
        ' PGMID is the 127th placeholder. The closing parenthesis appended next ends both the
        ' VALUES list and the statement.
        strsql = strsql & " ,:PGMID   "
        ' The statement ends without a semicolon. Oracle rejects a trailing semicolon on a single
        ' statement sent through a command, so none should be added.
        strsql = strsql & ")"


        'パラメータオブジェクト生成
        Dim KAISYA As OracleParameter
        ' A new set of parameter objects is built on every call, so two calls never share
        ' parameters.
        Dim TENPO As OracleParameter
        ' Each variable is named after its column, so the declaration, constructor, direction,
        ' value and Add lists can be compared line by line. The names of these local variables are
        ' not sent to the database.
        Dim CD As OracleParameter
        Dim SCD As OracleParameter
        Dim NM As OracleParameter
        Dim KANA As OracleParameter
        Dim KIKAKU As OracleParameter
        Dim BUMON As OracleParameter
        Dim MAKER As OracleParameter
        ' Class is a reserved word in Visual Basic, so the variable cannot be named CLASS. The
        ' bind name given to this parameter below is still CLASS.
        Dim CLASS_Renamed As OracleParameter
        Dim REPOT As OracleParameter
        Dim HINBAN As OracleParameter
        Dim COLOR As OracleParameter
        Dim SSIZE As OracleParameter
        Dim URITAX As OracleParameter
        Dim SIRTAX As OracleParameter
        Dim ITAK As OracleParameter
        Dim SETKUB As OracleParameter
        Dim NKUBN1 As OracleParameter
        Dim NKUBN2 As OracleParameter
        Dim PBAISU As OracleParameter
        Dim MIX As OracleParameter
        Dim TANABAN As OracleParameter
        Dim TANTO As OracleParameter
        Dim SYUKYU As OracleParameter
        Dim DOSUU As OracleParameter
        Dim YOURYOU As OracleParameter
        Dim IRISUU As OracleParameter
        Dim TANI As OracleParameter
        Dim TEIKA As OracleParameter
        Dim IDKIN As OracleParameter
        Dim SIIRE As OracleParameter
        Dim UKINS As OracleParameter
        Dim UKIN As OracleParameter
        Dim DKINS As OracleParameter
        Dim DKIN As OracleParameter
        Dim TUKINS As OracleParameter
        Dim TUKIN As OracleParameter
        Dim TDKINS As OracleParameter
        Dim TDKIN As OracleParameter
        Dim SIIRE1 As OracleParameter
        Dim UKINS1 As OracleParameter
        Dim UKIN1 As OracleParameter
        Dim DKINS1 As OracleParameter
        Dim DKIN1 As OracleParameter
        Dim SIIRE2 As OracleParameter
        Dim UKINS2 As OracleParameter
        Dim UKIN2 As OracleParameter
        Dim DKINS2 As OracleParameter
        Dim DKIN2 As OracleParameter
        Dim KUKIN1 As OracleParameter
        Dim KUKIN2 As OracleParameter
        Dim KUKIN3 As OracleParameter
        Dim UDATE As OracleParameter
        Dim SSDATE As OracleParameter
        Dim ESDATE As OracleParameter
        Dim COLONO As OracleParameter
        Dim SIZENO As OracleParameter
        Dim KISETU As OracleParameter
        Dim GENKA As OracleParameter
        Dim PRES As OracleParameter
        Dim KIKAKCD1 As OracleParameter
        Dim KIKAKCD2 As OracleParameter
        Dim KIKAKCD3 As OracleParameter
        Dim KIKAKCD4 As OracleParameter
        Dim KIKAKCD5 As OracleParameter
        Dim KIKAKCD6 As OracleParameter
        Dim HINKUBN1 As OracleParameter
        Dim HINKUBN2 As OracleParameter
        Dim ZKOSU As OracleParameter
        Dim ZDKEI As OracleParameter
        Dim ZUKEI As OracleParameter
        Dim OPEN1 As OracleParameter
        Dim KINKYU As OracleParameter
        Dim KDATE As OracleParameter
        ' The HUkin variables are declared in the same pair order as the columns, keeping all five
        ' parameter lists aligned.
        Dim HUkin1 As OracleParameter
        Dim HUkin1S As OracleParameter
        Dim HUkin2 As OracleParameter
        Dim HUkin2S As OracleParameter
        Dim HUkin3 As OracleParameter
        Dim HUkin3S As OracleParameter
        Dim HUkin4 As OracleParameter
        Dim HUkin4S As OracleParameter
        Dim HUkin5 As OracleParameter
        Dim HUkin5S As OracleParameter
        Dim HUkin6 As OracleParameter
        Dim HUkin6S As OracleParameter
        Dim HUkin7 As OracleParameter
        Dim HUkin7S As OracleParameter
        Dim HUkin8 As OracleParameter
        Dim HUkin8S As OracleParameter
        Dim HUkin9 As OracleParameter
        Dim HUkin9S As OracleParameter
        Dim HUkin10 As OracleParameter
        Dim HUkin10S As OracleParameter
        Dim HTDATE As OracleParameter
        Dim SMDATE As OracleParameter
        Dim MEMO As OracleParameter
        Dim NBRITU As OracleParameter
        Dim HMINSUU As OracleParameter
        Dim HMAXSUU As OracleParameter
        Dim GAZOU As OracleParameter
        Dim HINBAN_N As OracleParameter
        Dim COLOR_N As OracleParameter
        Dim HKOSU As OracleParameter
        Dim HCDATE As OracleParameter
        Dim BHDATE As OracleParameter
        Dim MENKUBN As OracleParameter
        Dim FPOINT As OracleParameter
        Dim MEMO2 As OracleParameter
        Dim MEMO3 As OracleParameter
        Dim TAXNO_D As OracleParameter
        Dim TAXNO As OracleParameter
        Dim TAXNO2 As OracleParameter
        Dim UKINS_K2 As OracleParameter
        Dim UKIN_K2 As OracleParameter
        Dim UKINS1_K2 As OracleParameter
        Dim UKIN1_K2 As OracleParameter
        Dim UKINS2_K2 As OracleParameter
        Dim UKIN2_K2 As OracleParameter
        Dim SETDATE As OracleParameter
        Dim HENDATE As OracleParameter
        Dim DELDATE As OracleParameter
        Dim KOSDATE As OracleParameter
        Dim KOSTIME As OracleParameter
        Dim TNMTNO As OracleParameter
        ' PGMID is the last variable declared, matching its place as the last column.
        Dim PGMID As OracleParameter


        'パラメータオブジェクトのインスタンス作成
        KAISYA = New OracleParameter("KAISYA", OracleDbType.Int32)
        ' The two-argument constructor sets only the parameter name and OracleDbType. No size,
        ' precision or value is given here; the values are set in a later block.
        TENPO = New OracleParameter("TENPO", OracleDbType.Int32)
        ' CD, SCD and TANTO are bound as Int64, so values above the Int32 limit of 2,147,483,647
        ' can pass. The other code fields are bound as Int32 and are limited to that range.
        CD = New OracleParameter("CD", OracleDbType.Int64)
        SCD = New OracleParameter("SCD", OracleDbType.Int64)
        ' The names passed to these constructors carry no colon. OracleCommand binds by position
        ' unless BindByName is set to True, and it is not set here. These names therefore do not
        ' decide which placeholder a value reaches; the order of the Add calls does.
        NM = New OracleParameter("NM", OracleDbType.Varchar2)
        ' NM, KANA and KIKAKU get no Size. For an input Varchar2, the provider takes the length
        ' from the string assigned to Value, so this code enforces no length limit, and the
        ' column's own definition decides whether the text fits.
        KANA = New OracleParameter("KANA", OracleDbType.Varchar2)
        KIKAKU = New OracleParameter("KIKAKU", OracleDbType.Varchar2)
        ' BUMON, MAKER, CLASS and REPOT are Int32, returning to the integer type after the three
        ' Varchar2 parameters.
        BUMON = New OracleParameter("BUMON", OracleDbType.Int32)
        MAKER = New OracleParameter("MAKER", OracleDbType.Int32)
        ' The bind name is CLASS, matching :CLASS, even though the variable is CLASS_Renamed.
        CLASS_Renamed = New OracleParameter("CLASS", OracleDbType.Int32)
        REPOT = New OracleParameter("REPOT", OracleDbType.Int32)
        HINBAN = New OracleParameter("HINBAN", OracleDbType.Varchar2)
        COLOR = New OracleParameter("COLOR", OracleDbType.Varchar2)
        SSIZE = New OracleParameter("SSIZE", OracleDbType.Varchar2)
        ' URITAX to TANABAN are nine Int32 parameters in a row, matching columns 15 to 23.
        URITAX = New OracleParameter("URITAX", OracleDbType.Int32)
        SIRTAX = New OracleParameter("SIRTAX", OracleDbType.Int32)
        ITAK = New OracleParameter("ITAK", OracleDbType.Int32)
        SETKUB = New OracleParameter("SETKUB", OracleDbType.Int32)
        NKUBN1 = New OracleParameter("NKUBN1", OracleDbType.Int32)
        NKUBN2 = New OracleParameter("NKUBN2", OracleDbType.Int32)
        PBAISU = New OracleParameter("PBAISU", OracleDbType.Int32)
        MIX = New OracleParameter("MIX", OracleDbType.Int32)
        TANABAN = New OracleParameter("TANABAN", OracleDbType.Int32)
        TANTO = New OracleParameter("TANTO", OracleDbType.Int64)
        SYUKYU = New OracleParameter("SYUKYU", OracleDbType.Int32)
        ' Fields bound as Decimal keep exact decimal digits. A value such as 0.1 is not rounded to
        ' a binary fraction on the way to the database.
        DOSUU = New OracleParameter("DOSUU", OracleDbType.Decimal)
        YOURYOU = New OracleParameter("YOURYOU", OracleDbType.Decimal)
        IRISUU = New OracleParameter("IRISUU", OracleDbType.Decimal)
        ' TANI is an Int32 parameter set between the Decimal ones. Its field is mintTANI, while
        ' the neighbouring fields carry the mdec prefix.
        TANI = New OracleParameter("TANI", OracleDbType.Int32)
        TEIKA = New OracleParameter("TEIKA", OracleDbType.Decimal)
        IDKIN = New OracleParameter("IDKIN", OracleDbType.Decimal)
        ' SIIRE, SIIRE1 and SIIRE2 are the Int32 heads of the three groups of four Decimal
        ' parameters.
        SIIRE = New OracleParameter("SIIRE", OracleDbType.Int32)
        UKINS = New OracleParameter("UKINS", OracleDbType.Decimal)
        UKIN = New OracleParameter("UKIN", OracleDbType.Decimal)
        DKINS = New OracleParameter("DKINS", OracleDbType.Decimal)
        DKIN = New OracleParameter("DKIN", OracleDbType.Decimal)
        TUKINS = New OracleParameter("TUKINS", OracleDbType.Decimal)
        TUKIN = New OracleParameter("TUKIN", OracleDbType.Decimal)
        TDKINS = New OracleParameter("TDKINS", OracleDbType.Decimal)
        TDKIN = New OracleParameter("TDKIN", OracleDbType.Decimal)
        SIIRE1 = New OracleParameter("SIIRE1", OracleDbType.Int32)
        UKINS1 = New OracleParameter("UKINS1", OracleDbType.Decimal)
        UKIN1 = New OracleParameter("UKIN1", OracleDbType.Decimal)
        DKINS1 = New OracleParameter("DKINS1", OracleDbType.Decimal)
        DKIN1 = New OracleParameter("DKIN1", OracleDbType.Decimal)
        SIIRE2 = New OracleParameter("SIIRE2", OracleDbType.Int32)
        UKINS2 = New OracleParameter("UKINS2", OracleDbType.Decimal)
        UKIN2 = New OracleParameter("UKIN2", OracleDbType.Decimal)
        DKINS2 = New OracleParameter("DKINS2", OracleDbType.Decimal)
        DKIN2 = New OracleParameter("DKIN2", OracleDbType.Decimal)
        ' KUKIN1 to KUKIN3 are Decimal, the last three of the run that began with TEIKA.
        KUKIN1 = New OracleParameter("KUKIN1", OracleDbType.Decimal)
        KUKIN2 = New OracleParameter("KUKIN2", OracleDbType.Decimal)
        KUKIN3 = New OracleParameter("KUKIN3", OracleDbType.Decimal)
        ' UDATE, SSDATE, ESDATE and the later date fields, such as KDATE, HTDATE, SETDATE and
        ' KOSDATE, are bound as Int32, not as Oracle DATE. The integer is stored as given, and
        ' nothing here checks that it forms a valid date.
        UDATE = New OracleParameter("UDATE", OracleDbType.Int32)
        SSDATE = New OracleParameter("SSDATE", OracleDbType.Int32)
        ESDATE = New OracleParameter("ESDATE", OracleDbType.Int32)
        ' COLONO, SIZENO and KISETU are Int32 and sit between the integer-bound date columns and
        ' GENKA.
        COLONO = New OracleParameter("COLONO", OracleDbType.Int32)
        SIZENO = New OracleParameter("SIZENO", OracleDbType.Int32)
        KISETU = New OracleParameter("KISETU", OracleDbType.Int32)
        ' GENKA and PRES are created as Decimal. The values assigned later come from mintGENKA and
        ' mintPRES, and the provider converts them to this type when the command executes.
        GENKA = New OracleParameter("GENKA", OracleDbType.Decimal)
        PRES = New OracleParameter("PRES", OracleDbType.Decimal)
        ' KIKAKCD1 to KIKAKCD6 are six Int32 parameters in a row, created in the same order as
        ' their columns.
        KIKAKCD1 = New OracleParameter("KIKAKCD1", OracleDbType.Int32)

        KIKAKCD2 = New OracleParameter("KIKAKCD2", OracleDbType.Int32)

        KIKAKCD3 = New OracleParameter("KIKAKCD3", OracleDbType.Int32)
        KIKAKCD4 = New OracleParameter("KIKAKCD4", OracleDbType.Int32)
        KIKAKCD5 = New OracleParameter("KIKAKCD5", OracleDbType.Int32)
        KIKAKCD6 = New OracleParameter("KIKAKCD6", OracleDbType.Int32)
        HINKUBN1 = New OracleParameter("HINKUBN1", OracleDbType.Int32)
        HINKUBN2 = New OracleParameter("HINKUBN2", OracleDbType.Int32)
        ' ZKOSU, ZDKEI and ZUKEI are Decimal and match columns 70 to 72.
        ZKOSU = New OracleParameter("ZKOSU", OracleDbType.Decimal)
        ZDKEI = New OracleParameter("ZDKEI", OracleDbType.Decimal)
        ZUKEI = New OracleParameter("ZUKEI", OracleDbType.Decimal)
        ' OPEN1 is a Varchar2 parameter among numeric ones. Like the other text parameters, it has
        ' no Size.
        OPEN1 = New OracleParameter("OPEN1", OracleDbType.Varchar2)
        KINKYU = New OracleParameter("KINKYU", OracleDbType.Int32)
        KDATE = New OracleParameter("KDATE", OracleDbType.Int32)

        ' HUkin1 to HUkin10 are created in pairs with their S partners. The pair order here
        ' matches the pair order in both SQL lists and must keep doing so.
        HUkin1 = New OracleParameter("HUkin1", OracleDbType.Decimal)
        HUkin1S = New OracleParameter("HUkin1S", OracleDbType.Decimal)
        HUkin2 = New OracleParameter("HUkin2", OracleDbType.Decimal)
        HUkin2S = New OracleParameter("HUkin2S", OracleDbType.Decimal)
        HUkin3 = New OracleParameter("HUkin3", OracleDbType.Decimal)
        HUkin3S = New OracleParameter("HUkin3S", OracleDbType.Decimal)
        HUkin4 = New OracleParameter("HUkin4", OracleDbType.Decimal)
        HUkin4S = New OracleParameter("HUkin4S", OracleDbType.Decimal)
        HUkin5 = New OracleParameter("HUkin5", OracleDbType.Decimal)
        HUkin5S = New OracleParameter("HUkin5S", OracleDbType.Decimal)
        HUkin6 = New OracleParameter("HUkin6", OracleDbType.Decimal)
        HUkin6S = New OracleParameter("HUkin6S", OracleDbType.Decimal)
        HUkin7 = New OracleParameter("HUkin7", OracleDbType.Decimal)
        HUkin7S = New OracleParameter("HUkin7S", OracleDbType.Decimal)
        HUkin8 = New OracleParameter("HUkin8", OracleDbType.Decimal)
        HUkin8S = New OracleParameter("HUkin8S", OracleDbType.Decimal)
        HUkin9 = New OracleParameter("HUkin9", OracleDbType.Decimal)
        HUkin9S = New OracleParameter("HUkin9S", OracleDbType.Decimal)
        HUkin10 = New OracleParameter("HUkin10", OracleDbType.Decimal)
        HUkin10S = New OracleParameter("HUkin10S", OracleDbType.Decimal)
        ' HTDATE and SMDATE resume after the twenty Decimal HUkin parameters, again as Int32.
        HTDATE = New OracleParameter("HTDATE", OracleDbType.Int32)
        SMDATE = New OracleParameter("SMDATE", OracleDbType.Int32)
        MEMO = New OracleParameter("MEMO", OracleDbType.Varchar2)
        ' NBRITU, HMINSUU and HMAXSUU are Int32 and follow MEMO in column order.
        NBRITU = New OracleParameter("NBRITU", OracleDbType.Int32)
        HMINSUU = New OracleParameter("HMINSUU", OracleDbType.Int32)
        HMAXSUU = New OracleParameter("HMAXSUU", OracleDbType.Int32)
        GAZOU = New OracleParameter("GAZOU", OracleDbType.Varchar2)
        ' HINBAN_N and COLOR_N are Int32 even though HINBAN and COLOR above are Varchar2. Each
        ' name is tied to its own type, not to a shared one.
        HINBAN_N = New OracleParameter("HINBAN_N", OracleDbType.Int32)
        COLOR_N = New OracleParameter("COLOR_N", OracleDbType.Int32)
        HKOSU = New OracleParameter("HKOSU", OracleDbType.Int32)
        HCDATE = New OracleParameter("HCDATE", OracleDbType.Int32)
        BHDATE = New OracleParameter("BHDATE", OracleDbType.Int32)
        MENKUBN = New OracleParameter("MENKUBN", OracleDbType.Int32)
        FPOINT = New OracleParameter("FPOINT", OracleDbType.Int32)
        MEMO2 = New OracleParameter("MEMO2", OracleDbType.Varchar2)
        MEMO3 = New OracleParameter("MEMO3", OracleDbType.Varchar2)
        ' TAXNO_D, TAXNO and TAXNO2 are three Int32 parameters in a row.
        TAXNO_D = New OracleParameter("TAXNO_D", OracleDbType.Int32)
        TAXNO = New OracleParameter("TAXNO", OracleDbType.Int32)
        TAXNO2 = New OracleParameter("TAXNO2", OracleDbType.Int32)
        ' The six _K2 parameters are Decimal, the same type as the UKINS/UKIN parameters whose
        ' names they extend.
        UKINS_K2 = New OracleParameter("UKINS_K2", OracleDbType.Decimal)
        UKIN_K2 = New OracleParameter("UKIN_K2", OracleDbType.Decimal)
        UKINS1_K2 = New OracleParameter("UKINS1_K2", OracleDbType.Decimal)
        UKIN1_K2 = New OracleParameter("UKIN1_K2", OracleDbType.Decimal)
        UKINS2_K2 = New OracleParameter("UKINS2_K2", OracleDbType.Decimal)
        UKIN2_K2 = New OracleParameter("UKIN2_K2", OracleDbType.Decimal)
        ' SETDATE through TNMTNO are six Int32 parameters, the same integer treatment as the other
        ' date-named columns.
        SETDATE = New OracleParameter("SETDATE", OracleDbType.Int32)
        HENDATE = New OracleParameter("HENDATE", OracleDbType.Int32)
        DELDATE = New OracleParameter("DELDATE", OracleDbType.Int32)
        KOSDATE = New OracleParameter("KOSDATE", OracleDbType.Int32)
        KOSTIME = New OracleParameter("KOSTIME", OracleDbType.Int32)
        TNMTNO = New OracleParameter("TNMTNO", OracleDbType.Int32)
        ' PGMID is the last parameter created and the last Varchar2. Like the other text
        ' parameters, it has no Size.
        PGMID = New OracleParameter("PGMID", OracleDbType.Varchar2)


        'パラメータのタイプ指定
        KAISYA.Direction = ParameterDirection.Input
        ' Input is already the default direction of an OracleParameter, so these lines only make
        ' it explicit. Nothing is read back from the parameters after execution.
        TENPO.Direction = ParameterDirection.Input
        ' The direction lines follow the declaration order. A parameter left out of this list
        ' would still be Input by default, but a parameter left out of the Add list below would
        ' break the count.
        CD.Direction = ParameterDirection.Input
        SCD.Direction = ParameterDirection.Input
        NM.Direction = ParameterDirection.Input
        KANA.Direction = ParameterDirection.Input
        KIKAKU.Direction = ParameterDirection.Input
        BUMON.Direction = ParameterDirection.Input
        MAKER.Direction = ParameterDirection.Input
        CLASS_Renamed.Direction = ParameterDirection.Input
        REPOT.Direction = ParameterDirection.Input
        HINBAN.Direction = ParameterDirection.Input
        COLOR.Direction = ParameterDirection.Input
        SSIZE.Direction = ParameterDirection.Input
        URITAX.Direction = ParameterDirection.Input
        SIRTAX.Direction = ParameterDirection.Input
        ITAK.Direction = ParameterDirection.Input
        SETKUB.Direction = ParameterDirection.Input
        NKUBN1.Direction = ParameterDirection.Input
        NKUBN2.Direction = ParameterDirection.Input
        PBAISU.Direction = ParameterDirection.Input
        MIX.Direction = ParameterDirection.Input
        TANABAN.Direction = ParameterDirection.Input
        TANTO.Direction = ParameterDirection.Input
        SYUKYU.Direction = ParameterDirection.Input
        DOSUU.Direction = ParameterDirection.Input
        YOURYOU.Direction = ParameterDirection.Input
        IRISUU.Direction = ParameterDirection.Input
        TANI.Direction = ParameterDirection.Input
        TEIKA.Direction = ParameterDirection.Input
        IDKIN.Direction = ParameterDirection.Input
        SIIRE.Direction = ParameterDirection.Input
        UKINS.Direction = ParameterDirection.Input
        UKIN.Direction = ParameterDirection.Input
        DKINS.Direction = ParameterDirection.Input
        DKIN.Direction = ParameterDirection.Input
        TUKINS.Direction = ParameterDirection.Input
        TUKIN.Direction = ParameterDirection.Input
        TDKINS.Direction = ParameterDirection.Input
        TDKIN.Direction = ParameterDirection.Input
        SIIRE1.Direction = ParameterDirection.Input
        UKINS1.Direction = ParameterDirection.Input
        UKIN1.Direction = ParameterDirection.Input
        DKINS1.Direction = ParameterDirection.Input
        DKIN1.Direction = ParameterDirection.Input
        SIIRE2.Direction = ParameterDirection.Input
        UKINS2.Direction = ParameterDirection.Input
        UKIN2.Direction = ParameterDirection.Input
        DKINS2.Direction = ParameterDirection.Input
        DKIN2.Direction = ParameterDirection.Input
        KUKIN1.Direction = ParameterDirection.Input
        KUKIN2.Direction = ParameterDirection.Input
        KUKIN3.Direction = ParameterDirection.Input
        UDATE.Direction = ParameterDirection.Input
        SSDATE.Direction = ParameterDirection.Input
        ESDATE.Direction = ParameterDirection.Input
        COLONO.Direction = ParameterDirection.Input
        SIZENO.Direction = ParameterDirection.Input
        KISETU.Direction = ParameterDirection.Input
        GENKA.Direction = ParameterDirection.Input
        PRES.Direction = ParameterDirection.Input
        KIKAKCD1.Direction = ParameterDirection.Input
        KIKAKCD2.Direction = ParameterDirection.Input
        KIKAKCD3.Direction = ParameterDirection.Input
        KIKAKCD4.Direction = ParameterDirection.Input
        KIKAKCD5.Direction = ParameterDirection.Input
        KIKAKCD6.Direction = ParameterDirection.Input
        HINKUBN1.Direction = ParameterDirection.Input
        HINKUBN2.Direction = ParameterDirection.Input
        ZKOSU.Direction = ParameterDirection.Input
        ZDKEI.Direction = ParameterDirection.Input
        ZUKEI.Direction = ParameterDirection.Input
        OPEN1.Direction = ParameterDirection.Input
        KINKYU.Direction = ParameterDirection.Input
        KDATE.Direction = ParameterDirection.Input

        ' The HUkin direction lines keep the same pair order as the other lists, so a missing pair
        ' is easy to spot by comparison.
        HUkin1.Direction = ParameterDirection.Input
        HUkin1S.Direction = ParameterDirection.Input
        HUkin2.Direction = ParameterDirection.Input
        HUkin2S.Direction = ParameterDirection.Input
        HUkin3.Direction = ParameterDirection.Input
        HUkin3S.Direction = ParameterDirection.Input
        HUkin4.Direction = ParameterDirection.Input
        HUkin4S.Direction = ParameterDirection.Input
        HUkin5.Direction = ParameterDirection.Input
        HUkin5S.Direction = ParameterDirection.Input
        HUkin6.Direction = ParameterDirection.Input
        HUkin6S.Direction = ParameterDirection.Input
        HUkin7.Direction = ParameterDirection.Input
        HUkin7S.Direction = ParameterDirection.Input
        HUkin8.Direction = ParameterDirection.Input
        HUkin8S.Direction = ParameterDirection.Input
        HUkin9.Direction = ParameterDirection.Input
        HUkin9S.Direction = ParameterDirection.Input
        HUkin10.Direction = ParameterDirection.Input
        HUkin10S.Direction = ParameterDirection.Input
        HTDATE.Direction = ParameterDirection.Input
        SMDATE.Direction = ParameterDirection.Input
        MEMO.Direction = ParameterDirection.Input
        NBRITU.Direction = ParameterDirection.Input
        HMINSUU.Direction = ParameterDirection.Input
        HMAXSUU.Direction = ParameterDirection.Input
        GAZOU.Direction = ParameterDirection.Input
        HINBAN_N.Direction = ParameterDirection.Input
        COLOR_N.Direction = ParameterDirection.Input
        HKOSU.Direction = ParameterDirection.Input
        HCDATE.Direction = ParameterDirection.Input
        BHDATE.Direction = ParameterDirection.Input
        MENKUBN.Direction = ParameterDirection.Input
        FPOINT.Direction = ParameterDirection.Input
        MEMO2.Direction = ParameterDirection.Input
        MEMO3.Direction = ParameterDirection.Input
        TAXNO_D.Direction = ParameterDirection.Input
        TAXNO.Direction = ParameterDirection.Input
        TAXNO2.Direction = ParameterDirection.Input
        UKINS_K2.Direction = ParameterDirection.Input
        UKIN_K2.Direction = ParameterDirection.Input
        UKINS1_K2.Direction = ParameterDirection.Input
        UKIN1_K2.Direction = ParameterDirection.Input
        UKINS2_K2.Direction = ParameterDirection.Input
        UKIN2_K2.Direction = ParameterDirection.Input
        SETDATE.Direction = ParameterDirection.Input
        HENDATE.Direction = ParameterDirection.Input
        DELDATE.Direction = ParameterDirection.Input
        KOSDATE.Direction = ParameterDirection.Input
        KOSTIME.Direction = ParameterDirection.Input
        TNMTNO.Direction = ParameterDirection.Input
        ' PGMID is the last direction set, matching its last place in every other list.
        PGMID.Direction = ParameterDirection.Input


        '値設定
        KAISYA.Value = mintKAISYA
        ' Value is typed Object, so the field is boxed as it is and no conversion happens at this
        ' line. Conversion to the OracleDbType chosen in the constructor happens when the command
        ' runs.
        TENPO.Value = mintTENPO
        ' mlngCD and mlngSCD go to the two Int64 parameters created above, and mlngTANTO goes to
        ' the third.
        CD.Value = mlngCD
        SCD.Value = mlngSCD
        ' Oracle stores an empty VARCHAR2 as NULL. An empty mstrNM, mstrKANA or other string field
        ' therefore lands as NULL in its column, and a NOT NULL column would reject it.
        NM.Value = mstrNM
        KANA.Value = mstrKANA
        KIKAKU.Value = mstrKIKAKU
        ' BUMON, MAKER, CLASS and REPOT take the mint fields of the same names, in column order.
        BUMON.Value = mintBUMON
        MAKER.Value = mintMAKER
        ' CLASS_Renamed carries mintCLASS to the CLASS column.
        CLASS_Renamed.Value = mintCLASS
        REPOT.Value = mintREPOT
        HINBAN.Value = mstrHINBAN
        COLOR.Value = mstrCOLOR
        SSIZE.Value = mstrSSIZE
        ' The Int32 bind type holds -2,147,483,648 to 2,147,483,647. A field value such as
        ' 3,000,000,000 would not fit URITAX or any other Int32 parameter, only the three Int64
        ' ones.
        URITAX.Value = mintURITAX
        SIRTAX.Value = mintSIRTAX
        ITAK.Value = mintITAK
        SETKUB.Value = mintSETKUB
        NKUBN1.Value = mintNKUBN1
        NKUBN2.Value = mintNKUBN2
        PBAISU.Value = mintPBAISU
        MIX.Value = mintMIX
        TANABAN.Value = mintTANABAN
        TANTO.Value = mlngTANTO
        SYUKYU.Value = mintSYUKYU
        ' DOSUU to IRISUU take mdec fields. They match the Decimal parameters created for them.
        DOSUU.Value = mdecDOSUU
        YOURYOU.Value = mdecYOURYOU
        IRISUU.Value = mdecIRISUU
        TANI.Value = mintTANI
        TEIKA.Value = mdecTEIKA
        IDKIN.Value = mdecIDKIN
        ' SIIRE, SIIRE1 and SIIRE2 take mint fields, unlike the mdec fields around them. This
        ' matches their Int32 parameters.
        SIIRE.Value = mintSIIRE
        UKINS.Value = mdecUKINS
        UKIN.Value = mdecUKIN
        DKINS.Value = mdecDKINS
        DKIN.Value = mdecDKIN
        TUKINS.Value = mdecTUKINS
        TUKIN.Value = mdecTUKIN
        TDKINS.Value = mdecTDKINS
        TDKIN.Value = mdecTDKIN
        SIIRE1.Value = mintSIIRE1
        UKINS1.Value = mdecUKINS1
        UKIN1.Value = mdecUKIN1
        DKINS1.Value = mdecDKINS1
        DKIN1.Value = mdecDKIN1
        SIIRE2.Value = mintSIIRE2
        UKINS2.Value = mdecUKINS2
        UKIN2.Value = mdecUKIN2
        DKINS2.Value = mdecDKINS2
        DKIN2.Value = mdecDKIN2
        KUKIN1.Value = mdecKUKIN1
        KUKIN2.Value = mdecKUKIN2
        KUKIN3.Value = mdecKUKIN3
        ' UDATE, SSDATE and ESDATE take integer fields. Whatever format those integers follow is
        ' set by the caller, and they pass through unchanged.
        UDATE.Value = mintUDATE
        SSDATE.Value = mintSSDATE
        ESDATE.Value = mintESDATE
        COLONO.Value = mintCOLONO
        SIZENO.Value = mintSIZENO
        KISETU.Value = mintKISETU
        ' GENKA and PRES take mint-prefixed fields but feed Decimal parameters. The field's own
        ' type is not checked here.
        GENKA.Value = mintGENKA
        PRES.Value = mintPRES
        ' The six KIKAKCD values are assigned in the same order as their parameters were created.
        KIKAKCD1.Value = mintKIKAKCD1
        KIKAKCD2.Value = mintKIKAKCD2
        KIKAKCD3.Value = mintKIKAKCD3
        KIKAKCD4.Value = mintKIKAKCD4
        KIKAKCD5.Value = mintKIKAKCD5
        KIKAKCD6.Value = mintKIKAKCD6
        HINKUBN1.Value = mintHINKUBN1
        HINKUBN2.Value = mintHINKUBN2
        ZKOSU.Value = mdecZKOSU
        ZDKEI.Value = mdecZDKEI
        ZUKEI.Value = mdecZUKEI
        ' OPEN1 takes a string field. If that field is empty, its column receives NULL, as with
        ' the other text values.
        OPEN1.Value = mstrOPEN1
        KINKYU.Value = mintKINKYU
        KDATE.Value = mintKDATE

        ' Each HUkin value comes from the mdec field with the same name, pair by pair, so HUkin3S
        ' gets mdecHUkin3S and not mdecHUkin3.
        HUkin1.Value = mdecHUkin1
        HUkin1S.Value = mdecHUkin1S
        HUkin2.Value = mdecHUkin2
        HUkin2S.Value = mdecHUkin2S
        HUkin3.Value = mdecHUkin3
        HUkin3S.Value = mdecHUkin3S
        HUkin4.Value = mdecHUkin4
        HUkin4S.Value = mdecHUkin4S
        HUkin5.Value = mdecHUkin5
        HUkin5S.Value = mdecHUkin5S
        HUkin6.Value = mdecHUkin6
        HUkin6S.Value = mdecHUkin6S
        HUkin7.Value = mdecHUkin7
        HUkin7S.Value = mdecHUkin7S
        HUkin8.Value = mdecHUkin8
        HUkin8S.Value = mdecHUkin8S
        HUkin9.Value = mdecHUkin9
        HUkin9S.Value = mdecHUkin9S
        HUkin10.Value = mdecHUkin10
        HUkin10S.Value = mdecHUkin10S
        HTDATE.Value = mintHTDATE
        SMDATE.Value = mintSMDATE
        MEMO.Value = mstrMEMO
        ' NBRITU is fed from mintNBRitu. Visual Basic names are case-insensitive, so the mixed
        ' case refers to the same field under any casing.
        NBRITU.Value = mintNBRitu
        HMINSUU.Value = mintHMINSUU
        HMAXSUU.Value = mintHMAXSUU
        GAZOU.Value = mstrGAZOU
        HINBAN_N.Value = mintHINBAN_N
        COLOR_N.Value = mintCOLOR_N
        HKOSU.Value = mintHKOSU
        HCDATE.Value = mintHCDATE
        BHDATE.Value = mintBHDATE
        ' MENKUBN is fed from mintMenKubn. Here too, only the casing differs from the column name.
        MENKUBN.Value = mintMenKubn
        FPOINT.Value = mintFPOINT
        MEMO2.Value = mstrMEMO2
        MEMO3.Value = mstrMEMO3
        TAXNO_D.Value = mintTAXNO_D
        TAXNO.Value = mintTAXNO
        TAXNO2.Value = mintTAXNO2
        ' The six _K2 values come from their own mdec fields, separate from mdecUKINS, mdecUKIN
        ' and the others without the suffix.
        UKINS_K2.Value = mdecUKINS_K2
        UKIN_K2.Value = mdecUKIN_K2
        UKINS1_K2.Value = mdecUKINS1_K2
        UKIN1_K2.Value = mdecUKIN1_K2
        UKINS2_K2.Value = mdecUKINS2_K2
        UKIN2_K2.Value = mdecUKIN2_K2
        ' SETDATE through TNMTNO are copied from the fields at this point in the call. Nothing
        ' here fills in a value when a field was left unset.
        SETDATE.Value = mintSETDATE
        HENDATE.Value = mintHENDATE
        DELDATE.Value = mintDELDATE
        KOSDATE.Value = mintKOSDATE
        KOSTIME.Value = mintKOSTIME
        TNMTNO.Value = mintTNMTNO
        ' PGMID is the last value assigned. All 127 parameters hold their values before any of
        ' them is added to the command.
        PGMID.Value = mstrPGMID


        'パラメータセット
        With cmSQL

            ' The order of these Add calls is what ties each value to its column. With BindByName
            ' left False, the first parameter fills :KAISYA, the tenth (CLASS_Renamed) fills
            ' :CLASS, and so on. Moving one Add call shifts every later value into the wrong
            ' column. When the types happen to be compatible, that shift raises no error.
            .Parameters.Add(KAISYA)
            ' TENPO is added second. If it were added after CD, TENPO's value would fill :CD and
            ' CD's value would fill :TENPO. Both are integer types, so the insert could succeed
            ' with the two values swapped.
            .Parameters.Add(TENPO)
            .Parameters.Add(CD)
            .Parameters.Add(SCD)
            .Parameters.Add(NM)
            .Parameters.Add(KANA)
            .Parameters.Add(KIKAKU)
            .Parameters.Add(BUMON)
            .Parameters.Add(MAKER)
            .Parameters.Add(CLASS_Renamed)
            .Parameters.Add(REPOT)
            .Parameters.Add(HINBAN)
            .Parameters.Add(COLOR)
            .Parameters.Add(SSIZE)
            .Parameters.Add(URITAX)
            .Parameters.Add(SIRTAX)
            .Parameters.Add(ITAK)
            .Parameters.Add(SETKUB)
            .Parameters.Add(NKUBN1)
            .Parameters.Add(NKUBN2)
            .Parameters.Add(PBAISU)
            .Parameters.Add(MIX)
            .Parameters.Add(TANABAN)
            ' TANTO is the 24th Add, matching column 24. The three Int64 parameters are the 3rd,
            ' 4th and 24th in this list.
            .Parameters.Add(TANTO)
            .Parameters.Add(SYUKYU)
            ' DOSUU is the 26th Add. It begins the Decimal run that runs through KUKIN3 at 53,
            ' apart from the Int32 TANI and the three SIIRE parameters.
            .Parameters.Add(DOSUU)
            .Parameters.Add(YOURYOU)
            .Parameters.Add(IRISUU)
            .Parameters.Add(TANI)
            .Parameters.Add(TEIKA)
            .Parameters.Add(IDKIN)
            ' SIIRE is the 32nd Add, followed by its four Decimal partners. SIIRE1 and SIIRE2
            ' repeat the pattern at 41 and 46.
            .Parameters.Add(SIIRE)
            .Parameters.Add(UKINS)
            .Parameters.Add(UKIN)
            .Parameters.Add(DKINS)
            .Parameters.Add(DKIN)
            .Parameters.Add(TUKINS)
            .Parameters.Add(TUKIN)
            .Parameters.Add(TDKINS)
            .Parameters.Add(TDKIN)
            .Parameters.Add(SIIRE1)
            .Parameters.Add(UKINS1)
            .Parameters.Add(UKIN1)
            .Parameters.Add(DKINS1)
            .Parameters.Add(DKIN1)
            .Parameters.Add(SIIRE2)
            .Parameters.Add(UKINS2)
            .Parameters.Add(UKIN2)
            .Parameters.Add(DKINS2)
            .Parameters.Add(DKIN2)
            .Parameters.Add(KUKIN1)
            .Parameters.Add(KUKIN2)
            .Parameters.Add(KUKIN3)
            ' UDATE is the 54th Add, matching :UDATE, the 54th placeholder.
            .Parameters.Add(UDATE)
            .Parameters.Add(SSDATE)
            .Parameters.Add(ESDATE)
            .Parameters.Add(COLONO)
            .Parameters.Add(SIZENO)
            .Parameters.Add(KISETU)
            ' GENKA and PRES are the 60th and 61st Adds.
            .Parameters.Add(GENKA)
            .Parameters.Add(PRES)
            ' KIKAKCD1 to KIKAKCD6 are Adds 62 to 67.
            .Parameters.Add(KIKAKCD1)
            .Parameters.Add(KIKAKCD2)
            .Parameters.Add(KIKAKCD3)
            .Parameters.Add(KIKAKCD4)
            .Parameters.Add(KIKAKCD5)
            .Parameters.Add(KIKAKCD6)
            .Parameters.Add(HINKUBN1)
            .Parameters.Add(HINKUBN2)
            .Parameters.Add(ZKOSU)
            .Parameters.Add(ZDKEI)
            .Parameters.Add(ZUKEI)
            ' OPEN1 is the 73rd Add. A one-place shift here would send a text value to a numeric
            ' neighbour's column.
            .Parameters.Add(OPEN1)
            .Parameters.Add(KINKYU)
            ' KDATE is the 75th Add, the last before the HUkin pairs.
            .Parameters.Add(KDATE)

            ' The HUkin pairs continue the positional order. HUkin1 is the 76th parameter,
            ' matching the 76th column, and HUkin10S is the 95th.
            .Parameters.Add(HUkin1)
            .Parameters.Add(HUkin1S)
            .Parameters.Add(HUkin2)
            .Parameters.Add(HUkin2S)
            .Parameters.Add(HUkin3)
            .Parameters.Add(HUkin3S)
            .Parameters.Add(HUkin4)
            .Parameters.Add(HUkin4S)
            .Parameters.Add(HUkin5)
            .Parameters.Add(HUkin5S)
            .Parameters.Add(HUkin6)
            .Parameters.Add(HUkin6S)
            .Parameters.Add(HUkin7)
            .Parameters.Add(HUkin7S)
            .Parameters.Add(HUkin8)
            .Parameters.Add(HUkin8S)
            .Parameters.Add(HUkin9)
            .Parameters.Add(HUkin9S)
            .Parameters.Add(HUkin10)
            .Parameters.Add(HUkin10S)
            ' HTDATE is the 96th Add, immediately after HUkin10S.
            .Parameters.Add(HTDATE)
            .Parameters.Add(SMDATE)
            ' MEMO is the 98th Add, matching column 98.
            .Parameters.Add(MEMO)
            .Parameters.Add(NBRITU)
            .Parameters.Add(HMINSUU)
            .Parameters.Add(HMAXSUU)
            ' GAZOU is the 102nd Add, followed by HINBAN_N and COLOR_N at 103 and 104.
            .Parameters.Add(GAZOU)
            .Parameters.Add(HINBAN_N)
            .Parameters.Add(COLOR_N)
            .Parameters.Add(HKOSU)
            .Parameters.Add(HCDATE)
            .Parameters.Add(BHDATE)
            .Parameters.Add(MENKUBN)
            ' FPOINT is the 109th Add. MEMO2 and MEMO3 follow at 110 and 111.
            .Parameters.Add(FPOINT)
            .Parameters.Add(MEMO2)
            .Parameters.Add(MEMO3)
            ' TAXNO_D, TAXNO and TAXNO2 are positions 113 to 115 and must stay in this order to
            ' match their columns.
            .Parameters.Add(TAXNO_D)
            .Parameters.Add(TAXNO)
            .Parameters.Add(TAXNO2)
            ' The six _K2 parameters are Adds 115 to 120, matching their columns.
            .Parameters.Add(UKINS_K2)
            .Parameters.Add(UKIN_K2)
            .Parameters.Add(UKINS1_K2)
            .Parameters.Add(UKIN1_K2)
            .Parameters.Add(UKINS2_K2)
            .Parameters.Add(UKIN2_K2)
            ' SETDATE, HENDATE, DELDATE, KOSDATE and KOSTIME fill positions 121 to 125. They are
            ' set only from the fields assigned above, not from the database clock.
            .Parameters.Add(SETDATE)
            .Parameters.Add(HENDATE)
            .Parameters.Add(DELDATE)
            .Parameters.Add(KOSDATE)
            .Parameters.Add(KOSTIME)
            ' TNMTNO is the 126th Add. Only PGMID comes after it.
            .Parameters.Add(TNMTNO)
            ' PGMID is the 127th and last parameter, matching :PGMID, the last placeholder. A
            ' count mismatch between parameters and placeholders makes Oracle reject the
            ' statement.
            .Parameters.Add(PGMID)


        End With

        ' The function's result is whatever FncSQL_write_Exec_No returns for this command and SQL
        ' text. The True set at the start does not survive this line.
        FncSyohn_InSert配列 = FncSQL_write_Exec_No(cmSQL, strsql)

        ' This clears only the local reference. The command is not closed or disposed here, and
        ' its parameters stay attached to it.
        cmSQL = Nothing
    End Function

End Class
