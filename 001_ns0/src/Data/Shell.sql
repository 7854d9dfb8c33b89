-- Shell.db, the icons of the Explorer context menu, under AppSettings.SettingsPath. ucShellSettings
-- runs this file (beside TelmeTo.exe) on Shell.db before it loads the settings, so a first run
-- gets the table; AppSettings.ClearShellTable empties it and AppSettings.AddIconToShell adds one
-- row per icon (columns in the order of its Rows.Add call).
CREATE TABLE IF NOT EXISTS tblShell (
    ID INTEGER PRIMARY KEY AUTOINCREMENT,
    clmSection INTEGER,      -- the pack's place in the menu, 1-5 (Pack_01.lst .. Pack_05.lst)
    clmImage BLOB            -- 16x16 PNG
);
