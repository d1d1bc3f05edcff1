/// <summary>
/// Keeps two in-memory lookup tables. The first relates each web form control to a command-line
/// switch and a tix field name. The second turns numeric tix option codes into command-line words.
/// The constructor fills both tables once, and getData and getTix then return those same DataTable
/// instances, so rows a caller adds or edits are seen by every later caller of the same object. The
/// field table's tixField column joins to the conversion table's tixCommand column: ddlDirection
/// carries tixField "Direction", and code "1" for Direction converts to "ltor". No code here reads
/// a form or builds a command line; both tables are plain data.
/// </summary>
public class commandLineData
{
    #region Local Data
    /// <summary>
    /// Holds one row per form control, giving its control kind, switch, tix name, default text,
    /// section and quoting flag.
    /// </summary>
    private System.Data.DataTable tblFields;
    /// <summary>
    /// Holds rows of (tix name, numeric code as a string, command-line word), only for tix fields
    /// whose stored value is a code rather than free text.
    /// </summary>
    private System.Data.DataTable tixConversion;
    #endregion

    #region Constructor
    public commandLineData()
    {
        // BuildFieldTable already assigns tblFields before returning it, so this line stores the
        // same reference again; the two builds don't read each other, so their order is free.
        tblFields = BuildFieldTable();
        tixConversion = BuildTix();
    }
    #endregion

    #region Public Procedures

    /// <summary>
    /// Hands out the stored table itself rather than a copy, since DataTable is a reference type; a
    /// caller wanting changes private to itself has to copy it first.
    /// </summary>
    public System.Data.DataTable getData()
    {
        return tblFields;
    }

    /// <summary>
    /// Like getData, returns the live conversion table, so edits made through the result change
    /// what every later getTix call sees.
    /// </summary>
    public System.Data.DataTable getTix()
    {
        return tixConversion;
    }

    /// <summary>
    /// Each object array fills columns in the order they are added below. When an array is shorter
    /// than the column count, DataRowCollection.Add leaves the trailing columns at their default,
    /// which is DBNull here because no column sets a DefaultValue.
    /// </summary>
    private System.Data.DataTable BuildFieldTable()
    {
        // Replaces the field directly, so the table returned is the one the field now points to.
        tblFields = new System.Data.DataTable();
        tblFields.Columns.Add("WebField", typeof(string));
        tblFields.Columns.Add("FieldType", typeof(string));
        // An empty string marks a control with no switch of its own. txtPeriodicallyHour and
        // txtPeriodicallyMinute both use "/timer-period=", so a search on this column can return
        // two rows.
        tblFields.Columns.Add("CommandLine", typeof(string));
        // Empty for controls without a tix name; the txtSched rows have a switch but an empty tix
        // name, while chkSyncPercent has the reverse.
        tblFields.Columns.Add("tixField", typeof(string));
        // Defaults are text for every control kind: checkboxes hold "yes" or "", numeric boxes
        // hold digits such as "30" or "0", so any reader must parse them.
        tblFields.Columns.Add("DefaultValue", typeof(string));
        // Section takes "", "FileSystem", "Options" or "FileOptions". ddlJTID through txtNumRetry
        // pass only five values, so their Section is DBNull rather than an empty string.
        tblFields.Columns.Add("Section", typeof(string));
        // Only rows that pass a seventh value set this column: true on the quoted text rows, false
        // on rblLinks and the first five FileOptions rows, DBNull everywhere else, so a reader has
        // to handle DBNull as well as true and false.
        tblFields.Columns.Add("NeedQuote", typeof(bool));

        // txtJobName has no switch, maps to tix "Name", defaults to "New Job" and is marked for
        // quoting.
        tblFields.Rows.Add(new object[] { "txtJobName", "TextBox", "", "Name", "New Job", "", true });
        // Passes six values, so NeedQuote is DBNull; its default "/sync" is kept in DefaultValue,
        // not in CommandLine, which stays empty.
        tblFields.Rows.Add(new object[] { "ddlAction", "DropDownList", "", "", "/sync", "" });
        tblFields.Rows.Add(new object[] { "ddlFileSystem", "DropDownList", "", "", "My Computer", "FileSystem" });
        tblFields.Rows.Add(new object[] { "chkAdvanced", "CheckBox", "", "", "", "FileSystem" });
        // The address, user id and password rows that follow pass true for quoting; the switches
        // here have no trailing "=".
        tblFields.Rows.Add(new object[] { "txtFileSystem", "TextBox", "/f", "Url", "file://", "FileSystem", true });
        tblFields.Rows.Add(new object[] { "txtUserName", "TextBox", "/userid", "UserID", "", "FileSystem", true });
        // Uses the Password field type; its tix name is PasswordEncrypted, not a plain password
        // name.
        tblFields.Rows.Add(new object[] { "txtPassword", "Password", "/password", "PasswordEncrypted", "", "FileSystem", true });
        tblFields.Rows.Add(new object[] { "chkSecure", "CheckBox", "", "", "", "FileSystem" });
        // This switch ends in "-" rather than "=" and defaults to "yes".
        tblFields.Rows.Add(new object[] { "chkUTF8", "CheckBox", "/utf8-", "Utf8", "yes", "FileSystem" });
        tblFields.Rows.Add(new object[] { "chkCompressNTFS", "CheckBox", "/compress", "Compress", "", "FileSystem" });
        tblFields.Rows.Add(new object[] { "chkUncompressNTFS", "CheckBox", "/uncompress", "Uncompress", "", "FileSystem" });
        tblFields.Rows.Add(new object[] { "chkFATNoReveal", "CheckBox", "/fat-like", "FatLike", "", "FileSystem" });
        tblFields.Rows.Add(new object[] { "chkCanNotSetMod", "CheckBox", "/time-trans", "TimeTranslate", "", "FileSystem" });
        tblFields.Rows.Add(new object[] { "chkWinInet", "CheckBox", "/wininet", "WinInet", "", "FileSystem" });
        tblFields.Rows.Add(new object[] { "chkProxy", "CheckBox", "/useproxy", "UseProxy", "yes", "FileSystem" });
        tblFields.Rows.Add(new object[] { "chkDontCheckSSL", "CheckBox", "/bad-certs", "BadCerts", "yes", "FileSystem" });
        tblFields.Rows.Add(new object[] { "chkActiveFTP", "CheckBox", "/active", "ActiveMode", "", "FileSystem" });
        tblFields.Rows.Add(new object[] { "chkMDTM", "CheckBox", "/mdtm", "UseMDTM", "", "FileSystem" });
        tblFields.Rows.Add(new object[] { "chkMLSDFileList", "CheckBox", "/mlsd", "UseMLSD", "yes", "FileSystem" });
        tblFields.Rows.Add(new object[] { "chkImplicitFTPS", "CheckBox", "/implicit", "ImplicitMode", "", "FileSystem" });
        tblFields.Rows.Add(new object[] { "chkListLACommand", "CheckBox", "/listla", "UseLISTla", "", "FileSystem" });
        tblFields.Rows.Add(new object[] { "chkHostBased", "CheckBox", "/hostbased", "HostBasedAddr", "yes", "FileSystem" });
        tblFields.Rows.Add(new object[] { "chkRedundancy", "CheckBox", "/reduced-redundancy", "ReducedRedundancy", "", "FileSystem" });
        tblFields.Rows.Add(new object[] { "chkServerEncryption", "CheckBox", "/server-encrypt", "ServerSideEncryption", "", "FileSystem" });
        tblFields.Rows.Add(new object[] { "chkImpExpGoogle", "CheckBox", "/show-native", "ShowNativeFiles", "", "FileSystem" });
        tblFields.Rows.Add(new object[] { "txtAccessPolicy", "TextBox", "/accesspolicy", "AccessPolicy", "", "FileSystem" });
        tblFields.Rows.Add(new object[] { "txtCertificate", "TextBox", "/pk", "PrivateKey", "", "FileSystem" });
        // From here most Options switches end with "=". ddlDirection's default "2way" is the word
        // for Direction code "0" in the conversion table.
        tblFields.Rows.Add(new object[] { "ddlDirection", "DropDownList", "/dir=", "Direction", "2way", "Options" });
        // A checkbox with an "=" switch; its default "yes" is stored as text like every other
        // default.
        tblFields.Rows.Add(new object[] { "chkPropagate", "CheckBox", "/deletions=", "PropagateDeletions", "yes", "Options" });
        tblFields.Rows.Add(new object[] { "ddlBalloon", "DropDownList", "/balloon-msg=", "ShowBalloon", "errors", "Options" });
        tblFields.Rows.Add(new object[] { "chkSaved", "CheckBox", "/save-prev-version=", "SavePreviousVersion", "yes", "Options" });
        tblFields.Rows.Add(new object[] { "chkSavedClean", "CheckBox", "/cleanup-prev-version=", "CleanupPreviousVersion", "yes", "Options" });
        // txtSavedClean sits next to chkSavedClean and defaults to "30"; the number is stored as a
        // string.
        tblFields.Rows.Add(new object[] { "txtSavedClean", "TextBox", "/days-prev-version=", "SaveDaysPreviousVersion", "30", "Options" });
        tblFields.Rows.Add(new object[] { "chkHistory", "CheckBox", "/save-past-versions=", "SavePastVersions", "", "Options" });
        tblFields.Rows.Add(new object[] { "chkHistoryClean", "CheckBox", "/cleanup-past-version=", "CleanupPastVersions", "", "Options" });
        tblFields.Rows.Add(new object[] { "txtHistoryClean", "TextBox", "/days-past-version=", "SaveDaysPastVersions", "30", "Options" });
        tblFields.Rows.Add(new object[] { "chkOldGenClean", "CheckBox", "/cleanup-old-generations=", "CleanupOldGenerations", "yes", "Options" });
        tblFields.Rows.Add(new object[] { "txtOldGenClean", "TextBox", "/months-old-generations=", "SaveMonthsOldGens", "24", "Options" });
        // chkReconnect has neither switch nor tix name; the "120" default and the
        // "/reconnect-secs=" switch sit on the txtReconnect row after it.
        tblFields.Rows.Add(new object[] { "chkReconnect", "CheckBox", "", "", "yes", "Options" });
        tblFields.Rows.Add(new object[] { "txtReconnect", "TextBox", "/reconnect-secs=", "ReconnectSeconds", "120", "Options" });
        tblFields.Rows.Add(new object[] { "chkThreads", "CheckBox", "/run-parallel-threads=", "SyncParallelThreads", "", "Options" });
        tblFields.Rows.Add(new object[] { "txtThreads", "TextBox", "/worker-threads=", "WorkerThreads", "0", "Options" });
        tblFields.Rows.Add(new object[] { "txtSpeedLimitD", "TextBox", "/speed-limit=", "SpeedLimit", "0", "Options" });
        tblFields.Rows.Add(new object[] { "txtSpeedLimitU", "TextBox", "/up-speed-limit=", "UpSpeedLimit", "0", "Options" });
        // The two GridView rows are the include and exclude filter grids, both marked for quoting.
        tblFields.Rows.Add(new object[] { "grdExclude", "GridView", "/exclude=", "FiltersExcluded", "", "Options", true });
        tblFields.Rows.Add(new object[] { "grdInclude", "GridView", "/include=", "FiltersIncluded", "", "Options", true });
        tblFields.Rows.Add(new object[] { "chkExcludeEmpty", "CheckBox", "/exclude-empty=", "ExcludeEmptyFolders", "", "Options" });
        tblFields.Rows.Add(new object[] { "chkExcludeHidden", "CheckBox", "/exclude-hidden=", "ExcludeHidden", "yes", "Options" });
        tblFields.Rows.Add(new object[] { "chkExcludeSystem", "CheckBox", "/exclude-system=", "ExcludeSystem", "yes", "Options" });
        // These five rows set only name, kind and default text: CommandLine and tixField are
        // empty, and Section and NeedQuote are DBNull.
        tblFields.Rows.Add(new object[] { "ddlJTID", "DropDownList", "", "", "5" });
        tblFields.Rows.Add(new object[] { "txtFirstTime", "TextBox", "", "", "" });
        tblFields.Rows.Add(new object[] { "txtFrequency", "TextBox", "", "", "60" });
        tblFields.Rows.Add(new object[] { "txtNumRuns", "TextBox", "", "", "0" });
        tblFields.Rows.Add(new object[] { "txtNumRetry", "TextBox", "", "", "0" });
        // The "no" defaults on these action dropdowns match code "0" of the matching tix name in
        // BuildTix.
        tblFields.Rows.Add(new object[] { "ddlOnFileChange", "DropDownList", "/on-file-change=", "OnFileChangeAction", "no", "Options" });
        tblFields.Rows.Add(new object[] { "txtOnFileChangeDelay", "TextBox", "/onfilechange-delay=", "OnFileChangeDelay", "0", "Options" });
        tblFields.Rows.Add(new object[] { "ddlOnFoldersConnect", "DropDownList", "/on-folder-connect=", "OnFolderConnectAction", "no", "Options" });
        tblFields.Rows.Add(new object[] { "ddlOnGSStart", "DropDownList", "/on-start=", "OnStartAction", "no", "Options" });
        tblFields.Rows.Add(new object[] { "txtOnGSStart", "TextBox", "/autostart-delay=", "AutoStartDelay", "0", "Options" });
        tblFields.Rows.Add(new object[] { "ddlPeriodically", "DropDownList", "/on-timer=", "OnTimerAction", "no", "Options" });
        // Shares its switch with the next row but maps to a separate tix field, TimerIntervalHours
        // versus TimerIntervalMinutes.
        tblFields.Rows.Add(new object[] { "txtPeriodicallyHour", "TextBox", "/timer-period=", "TimerIntervalHours", "0", "Options" });
        tblFields.Rows.Add(new object[] { "txtPeriodicallyMinute", "TextBox", "/timer-period=", "TimerIntervalMinutes", "0", "Options" });
        tblFields.Rows.Add(new object[] { "ddlOnLogoff", "DropDownList", "/on-logout=", "OnLogoutAction", "no", "Options" });
        tblFields.Rows.Add(new object[] { "txtSyncPercent", "TextBox", "/limit-changes=", "LimitChangesPercent", "50", "Options" });
        // Has a tix name but no switch; its number lives on txtSyncPercent, whose default is "50".
        tblFields.Rows.Add(new object[] { "chkSyncPercent", "CheckBox", "", "LimitChanges", "yes", "Options" });
        // Default "no" corresponds to AutoResolveConflicts code "0", one of four codes from "0" to
        // "3".
        tblFields.Rows.Add(new object[] { "ddlConflicts", "DropDownList", "/autoresolve=", "AutoResolveConflicts", "no", "Options" });
        tblFields.Rows.Add(new object[] { "chkWaitLocks", "CheckBox", "/wait-for-locks=", "WaitForLocks", "yes", "Options" });
        tblFields.Rows.Add(new object[] { "txtWaitLocks", "TextBox", "/wait-for-locks-minutes=", "WaitForLocksMinutes", "0", "Options" });
        tblFields.Rows.Add(new object[] { "chkAutoClearTree", "CheckBox", "/autoclear=", "AutoClearTree", "", "Options" });
        tblFields.Rows.Add(new object[] { "chkConflictResolution", "CheckBox", "/rename-losing-file=", "RenameLosingFile", "", "Options" });
        tblFields.Rows.Add(new object[] { "ddlOnSchedule", "DropDownList", "/on-schedule=", "OnScheduleAction", "no", "Options" });
        // The five schedule boxes have switches but empty tix names, so no tix value maps to them.
        tblFields.Rows.Add(new object[] { "txtSchedMin", "TextBox", "/schedule-min=", "", "0", "Options" });
        tblFields.Rows.Add(new object[] { "txtSchedHour", "TextBox", "/schedule-hour=", "", "0", "Options" });
        tblFields.Rows.Add(new object[] { "txtSchedDoM", "TextBox", "/schedule-day=", "", "0", "Options" });
        tblFields.Rows.Add(new object[] { "txtSchedMonth", "TextBox", "/schedule-month=", "", "0", "Options" });
        tblFields.Rows.Add(new object[] { "txtSchedDoW", "TextBox", "/schedule-dow=", "", "0", "Options" });
        // The three script-or-email boxes are marked for quoting.
        tblFields.Rows.Add(new object[] { "txtScriptPreAnalyze", "TextBox", "/pre-analyze-action=", "PreAnalyzeScriptOrEmail", "", "Options", true });
        tblFields.Rows.Add(new object[] { "txtScriptPostAnalyze", "TextBox", "/post-analyze-action=", "PostAnalyzeScriptOrEmail", "", "Options", true });
        tblFields.Rows.Add(new object[] { "txtScriptPostSync", "TextBox", "/post-sync-action=", "PostSyncScriptOrEmail", "", "Options", true });
        tblFields.Rows.Add(new object[] { "chkCopyTime", "CheckBox", "/copy-create-time=", "CopyCreateTime", "", "Options" });
        tblFields.Rows.Add(new object[] { "chkCopyMiscBits", "CheckBox", "/copy-attrs=", "CopyAttrs", "yes", "Options" });
        tblFields.Rows.Add(new object[] { "chkCopyACL", "CheckBox", "/copy-acl=", "CopyACL", "", "Options" });
        tblFields.Rows.Add(new object[] { "chkDetectACL", "CheckBox", "/compare-acl=", "CompareACL", "", "Options" });
        tblFields.Rows.Add(new object[] { "chkCopyOwner", "CheckBox", "/copy-owner=", "CopyOwner", "", "Options" });
        tblFields.Rows.Add(new object[] { "chkCopyExtended", "CheckBox", "/copy-ext-attrs=", "CopyExtendedAttrs", "", "Options" });
        tblFields.Rows.Add(new object[] { "chkCompareExtended", "CheckBox", "/compare-ext-attrs=", "CompareExtendedAttrs", "", "Options" });
        tblFields.Rows.Add(new object[] { "chkMoveMode", "CheckBox", "/move-mode=", "DeleteSourceAfterCopy", "", "Options" });
        tblFields.Rows.Add(new object[] { "chkDeleteEmpty", "CheckBox", "/delete-empty-folders-on-move=", "DeleteEmptyFoldersMove", "", "Options" });
        tblFields.Rows.Add(new object[] { "chkCopyLocked", "CheckBox", "/copy-locked=", "CopyLockedFiles", "yes", "Options" });
        tblFields.Rows.Add(new object[] { "chkUnlockedMode", "CheckBox", "/uber-unlocked=", "UberUnlockedUpload", "", "Options" });
        tblFields.Rows.Add(new object[] { "chkRetry", "CheckBox", "/retry-sync-if-file-changes=", "RetrySyncIfFileChanges", "yes", "Options" });
        tblFields.Rows.Add(new object[] { "chkCompareChecksums", "CheckBox", "/compare-md5=", "CompareMD5crc", "", "Options" });
        tblFields.Rows.Add(new object[] { "chkDetectMove", "CheckBox", "/detect-moves=", "DetectMovesAndRenames", "yes", "Options" });
        tblFields.Rows.Add(new object[] { "chkEstDiskSpace", "CheckBox", "/est-req-space=", "EstimateRequiredSpace", "yes", "Options" });
        // The only RadioButtonList. Its default "copy-asis" is LinksOption code "1" in the
        // conversion table, and it is explicitly not quoted.
        tblFields.Rows.Add(new object[] { "rblLinks", "RadioButtonList", "/links=", "LinksOption", "copy-asis", "Options", false });
        // FileOptions rows use switches without "=", and all but the last pass false for quoting.
        tblFields.Rows.Add(new object[] { "chkSafeCopy", "CheckBox", "/temp-dest-file", "UseTmpDestFile", "yes", "FileOptions", false });
        tblFields.Rows.Add(new object[] { "chkNoGSData", "CheckBox", "/no-gsdata", "NoGsData", "", "FileOptions", false });
        tblFields.Rows.Add(new object[] { "chkNoListFolder", "CheckBox", "/no-list-dir", "NoListDirTrustStateFile", "", "FileOptions", false });
        tblFields.Rows.Add(new object[] { "chkEncryptBodies", "CheckBox", "/encrypt-files", "EncryptFiles", "", "FileOptions", false });
        tblFields.Rows.Add(new object[] { "chkEncryptName", "CheckBox", "/encrypt-paths", "EncryptPaths", "", "FileOptions", false });
        // The encryption password closes the table; it is the only FileOptions row marked for
        // quoting.
        tblFields.Rows.Add(new object[] { "txtEncryptPassword", "Password", "/encrypt-password", "EncryptionPassword", "", "FileOptions", true });

        return tblFields;
    }

    /// <summary>
    /// Public, unlike BuildFieldTable. Each call replaces tixConversion with a fresh table, so
    /// later getTix calls return the new one while tables returned earlier stay as they were.
    /// </summary>
    public System.Data.DataTable BuildTix()
    {
        // Rows are looked up by matching both tixCommand and tixOption; for example
        // ("ShowBalloon", "2") yields "changes".
        tixConversion = new System.Data.DataTable();
        tixConversion.Columns.Add("tixCommand", typeof(string));
        // Codes are strings, so a lookup must compare with the text "1", not the integer 1.
        tixConversion.Columns.Add("tixOption", typeof(string));
        tixConversion.Columns.Add("cmdOption", typeof(string));

        // Direction codes 0, 1 and 2 give "2way", "ltor" and "rtol".
        tixConversion.Rows.Add(new object[] { "Direction", "0", "2way" });
        tixConversion.Rows.Add(new object[] { "Direction", "1", "ltor" });
        tixConversion.Rows.Add(new object[] { "Direction", "2", "rtol" });

        // The field table's default "errors" for ddlBalloon is code "1" here.
        tixConversion.Rows.Add(new object[] { "ShowBalloon", "0", "none" });
        tixConversion.Rows.Add(new object[] { "ShowBalloon", "1", "errors" });
        tixConversion.Rows.Add(new object[] { "ShowBalloon", "2", "changes" });

        // The same "no", "analyze", "sync" triple for codes 0 to 2 repeats for each trigger-action
        // tix name below, except OnLogoutAction.
        tixConversion.Rows.Add(new object[] { "OnFileChangeAction", "0", "no" });
        tixConversion.Rows.Add(new object[] { "OnFileChangeAction", "1", "analyze" });
        tixConversion.Rows.Add(new object[] { "OnFileChangeAction", "2", "sync" });

        tixConversion.Rows.Add(new object[] { "OnFolderConnectAction", "0", "no" });
        tixConversion.Rows.Add(new object[] { "OnFolderConnectAction", "1", "analyze" });
        tixConversion.Rows.Add(new object[] { "OnFolderConnectAction", "2", "sync" });

        tixConversion.Rows.Add(new object[] { "OnStartAction", "0", "no" });
        tixConversion.Rows.Add(new object[] { "OnStartAction", "1", "analyze" });
        tixConversion.Rows.Add(new object[] { "OnStartAction", "2", "sync" });

        tixConversion.Rows.Add(new object[] { "OnTimerAction", "0", "no" });
        tixConversion.Rows.Add(new object[] { "OnTimerAction", "1", "analyze" });
        tixConversion.Rows.Add(new object[] { "OnTimerAction", "2", "sync" });

        // The only tix name with four codes; "3" yields "newer".
        tixConversion.Rows.Add(new object[] { "AutoResolveConflicts", "0", "no" });
        tixConversion.Rows.Add(new object[] { "AutoResolveConflicts", "1", "left" });
        tixConversion.Rows.Add(new object[] { "AutoResolveConflicts", "2", "right" });
        tixConversion.Rows.Add(new object[] { "AutoResolveConflicts", "3", "newer" });

        // Code "1", "copy-asis", matches the rblLinks default in the field table.
        tixConversion.Rows.Add(new object[] { "LinksOption", "0", "ignore" });
        tixConversion.Rows.Add(new object[] { "LinksOption", "1", "copy-asis" });
        tixConversion.Rows.Add(new object[] { "LinksOption", "2", "drill-down" });

        // LogLevel maps each code to the same digit, and no field table row has tixField
        // "LogLevel".
        tixConversion.Rows.Add(new object[] { "LogLevel", "0", "0" });
        tixConversion.Rows.Add(new object[] { "LogLevel", "1", "1" });
        tixConversion.Rows.Add(new object[] { "LogLevel", "2", "2" });

        // OnLogoutAction has no code "0". Its codes start at "1" for "no", so a lookup with "0"
        // finds no row, and "2" means "sync".
        tixConversion.Rows.Add(new object[] { "OnLogoutAction", "1", "no" });
        tixConversion.Rows.Add(new object[] { "OnLogoutAction", "2", "sync" });

        // OnScheduleAction follows the common three-code action pattern, unlike the two-code
        // OnLogoutAction above.
        tixConversion.Rows.Add(new object[] { "OnScheduleAction", "0", "no" });
        tixConversion.Rows.Add(new object[] { "OnScheduleAction", "1", "analyze" });
        tixConversion.Rows.Add(new object[] { "OnScheduleAction", "2", "sync" });

        // Returns the same table just stored in tixConversion, which the constructor then assigns
        // to the field again.
        return tixConversion;
    }
    #endregion
}
