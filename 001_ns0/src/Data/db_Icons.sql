-- db_Icons.db, the program's database beside TelmeTo.exe. The build makes it from this file.
-- Column order matters: Transactions adds rows by position (Rows.Add), so each table lists its
-- columns in the order of its tblX_Insert arguments. ID is INTEGER PRIMARY KEY AUTOINCREMENT, so
-- the ID -1 that new rows carry in memory is left out of the INSERT and the database numbers them.
-- Boolean columns hold 0 or 1; colours are "R;G;B" text; lists are one entry per line.

-- Icon packs.
CREATE TABLE tblPacks (
    ID INTEGER PRIMARY KEY AUTOINCREMENT,
    clmPackName TEXT,
    clmLogo BLOB,            -- 128x128 PNG
    clmShell BLOB,           -- 16x16 PNG
    clmIsSvg BOOLEAN,        -- SVG (premium) pack
    clmSerial TEXT,          -- "" for packs without a serial
    clmTemplate BOOLEAN,
    clmColor TEXT
);

-- The icons of the packs (clmPackID = tblPacks.ID).
CREATE TABLE tblIconDetails (
    ID INTEGER PRIMARY KEY AUTOINCREMENT,
    clmPackID INTEGER,
    clmImage BLOB,           -- preview PNG
    clmShell BLOB,           -- 16x16 PNG
    clmIcon BLOB,            -- .ico file bytes
    clmLayer_0 BLOB,
    clmLayer_1 TEXT,         -- SVG
    clmLayer_2 BLOB,
    clmLayer_3 TEXT,         -- SVG
    clmLayer_4 BLOB,
    clmNormal TEXT,          -- SVG (encrypted in packs with a serial)
    clmDouble TEXT,          -- SVG
    clmTitle TEXT,
    clmThumb_0 TEXT,         -- corner points "x,y|x,y|x,y|x,y"
    clmThumb_1 TEXT,
    clmThumb_2 TEXT,
    clmBackMask TEXT,
    clmFrontMask TEXT,
    clmColor TEXT,
    clmColors TEXT,
    clmNormalVariables TEXT,
    clmDoubleVariables TEXT,
    clmDefaultBackColor TEXT,
    clmCoverTransform TEXT,  -- corner points
    clmBackTransform TEXT    -- corner points
);

-- Icon-merge overlays, grouped by clmPack.
CREATE TABLE tblIconMerge (
    ID INTEGER PRIMARY KEY AUTOINCREMENT,
    clmPack TEXT,
    clmImage BLOB,           -- 48x48 PNG
    clmTitle TEXT,
    clmSvg TEXT,             -- base64 image, SVG, or ciphertext
    clmSerial TEXT,
    clmData TEXT,            -- encrypted key of clmSvg, "" when clmSvg is not encrypted
    clmAllowMerge BOOLEAN
);

-- Coloured previews of single-icon SVG packs, one per colour.
CREATE TABLE tblImages (
    ID INTEGER PRIMARY KEY AUTOINCREMENT,
    clmPackID INTEGER,
    clmImage BLOB,           -- PNG
    clmColor TEXT
);

-- Colour palettes.
CREATE TABLE tblColors (
    ID INTEGER PRIMARY KEY AUTOINCREMENT,
    clmTitle TEXT,
    clmColors TEXT,          -- one "R;G;B" per line
    clmImage BLOB            -- 106x16 PNG strip of the first six colours
);

-- Folder background templates.
CREATE TABLE tblBackgrounds (
    ID INTEGER PRIMARY KEY AUTOINCREMENT,
    clmImage BLOB,
    clmName TEXT,
    clmSvg TEXT,
    clmSerial TEXT
);

CREATE TABLE tblHistory (
    ID INTEGER PRIMARY KEY AUTOINCREMENT,
    clmPath TEXT,
    clmPack TEXT,
    clmIcon TEXT,
    clmColor TEXT,
    clmTime TEXT
);

-- Projects and their layers, as Transactions.CreateProjectRequirements creates them.
CREATE TABLE tblProject (
    ID integer NOT NULL PRIMARY KEY AUTOINCREMENT UNIQUE,
    clmTitle text,
    clmPreview blob,
    clmBack blob,            -- .prj file bytes
    clmTemplate text,
    clmColor text,
    clmBackColor text,
    clmPassword text
);

CREATE TABLE tblProjectDetails (
    [ID] Integer PRIMARY KEY AUTOINCREMENT NOT NULL UNIQUE, [ProjectID] Integer,
    [Preview] Blob, [AnnotaterType] Integer, [BackColor] Text, [BackgroundImage] Blob,
    [BackgroundImageFlip] Integer, [BackOpacity] Integer, [BorderColor] Text, [BorderLine] Integer,
    [BorderType] Integer, [BorderWidth] Integer, [ClipByCover] Boolean, [Font] Text, [HorizontalSkew] Integer,
    [IsCover] Boolean, [IsMerge] Boolean, [KeepRatio] Boolean, [Locked] Boolean, [Mask] Text, [Object_X] Integer,
    [Object_Y] Integer, [Object_H] Integer, [Object_W] Integer, [Radius] Integer, [RotateAngle] Integer,
    [SkipBuild] Boolean, [Text] Text, [TextColor] Text, [TextMargin] Text, [TextOpacity] Integer, [TextOutline] Integer,
    [TextOutlineColor] Text, [TextOutlineLineJoin] Integer, [TextOutlineOpacity] Integer, [TextType] Integer, [Title] Text,
    [VerticalSkew] Integer, [Svg] text, [SvgColor] text
);

-- Pack 1 is the reserved pack: ucManage lists it first and refuses to delete it. A plain
-- (non-SVG) pack with no icons yet and a blank logo.
INSERT INTO tblPacks (ID, clmPackName, clmLogo, clmShell, clmIsSvg, clmSerial, clmTemplate, clmColor)
VALUES (1, 'My Icons',
    X'89504E470D0A1A0A0000000D4948445200000080000000800806000000C33E61CB000000564944415478DAEDC13101000000C2A0F54F6D0C1FA0000000000000000000000000000000000000000000000000000000000000000000000000000000000000000000000000000000000000000000000000000000E06F008F00018AF9823E0000000049454E44AE426082',
    X'89504E470D0A1A0A0000000D49484452000000100000001008060000001FF3FF61000000124944415478DA63601805A360148C0208000004100001AF45882C0000000049454E44AE426082',
    0, '', 0, '246;220;111');

-- The built-in palette: the first in the list (index 0, My.Settings.PaletteIdx), which
-- frmColorPalettes refuses to delete or edit; PreparePalette knows it as ID 1.
INSERT INTO tblColors (ID, clmTitle, clmColors, clmImage)
VALUES (1, 'Default',
    '246;220;111' || char(13, 10) || '231;76;60' || char(13, 10) || '46;204;113' || char(13, 10) ||
    '52;152;219' || char(13, 10) || '155;89;182' || char(13, 10) || '149;165;166',
    X'89504E470D0A1A0A0000000D494844520000006A000000100806000000FE98EA300000006F4944415478DAEDD1310D80401044D155444589040CA082208684841A24A00207477F0EAE1D1A56C154247F92DF4EF3A23DB39CE25B1D0739E54F772F72CA9F7E2B72CA9F7DBAE4943FEB71CA2980020A28A080020A28A080020A28A080020A28A080020A28A080020A28A0FE09F502A21346F195FABEC80000000049454E44AE426082');

-- Packs 2 and 3 are the folder templates the template tools (Any Color, Texture, Merge Icon, Icon
-- Factory) and Random Color list: SVG packs flagged as template, with a blank logo, one template
-- each, since the tools paint a pack's first template and Random Color offers only packs of one.
-- A template is drawn in the template yellow #F6DC6F, the colour variable a tool replaces: the
-- back (Layer_1, shaded darker) behind the front (Layer_3), and both together as the normal view.
-- clmImage stays NULL, which Merge Icon takes for a template.
INSERT INTO tblPacks (ID, clmPackName, clmLogo, clmShell, clmIsSvg, clmSerial, clmTemplate, clmColor)
SELECT 2, 'Classic', clmLogo, clmShell, 1, '', 1, '246;220;111' FROM tblPacks WHERE ID = 1;

INSERT INTO tblPacks (ID, clmPackName, clmLogo, clmShell, clmIsSvg, clmSerial, clmTemplate, clmColor)
SELECT 3, 'Rounded', clmLogo, clmShell, 1, '', 1, '246;220;111' FROM tblPacks WHERE ID = 1;

INSERT INTO tblIconDetails (clmPackID, clmTitle, clmLayer_1, clmLayer_3, clmNormal, clmNormalVariables, clmColor, clmDefaultBackColor)
VALUES (2, 'Classic',
    '<svg xmlns="http://www.w3.org/2000/svg" width="512" height="512" viewBox="0 0 512 512"><path d="M32 88 H200 L236 124 H480 V440 H32 Z" fill="#F6DC6F"/><path d="M32 88 H200 L236 124 H480 V440 H32 Z" fill="#000000" fill-opacity="0.2"/></svg>',
    '<svg xmlns="http://www.w3.org/2000/svg" width="512" height="512" viewBox="0 0 512 512"><path d="M32 176 H480 V440 H32 Z" fill="#F6DC6F"/></svg>',
    '<svg xmlns="http://www.w3.org/2000/svg" width="512" height="512" viewBox="0 0 512 512"><path d="M32 88 H200 L236 124 H480 V440 H32 Z" fill="#F6DC6F"/><path d="M32 88 H200 L236 124 H480 V440 H32 Z" fill="#000000" fill-opacity="0.2"/><path d="M32 176 H480 V440 H32 Z" fill="#F6DC6F"/></svg>',
    '#F6DC6F', '246;220;111', '246;220;111');

INSERT INTO tblIconDetails (clmPackID, clmTitle, clmLayer_1, clmLayer_3, clmNormal, clmNormalVariables, clmColor, clmDefaultBackColor)
VALUES (3, 'Rounded',
    '<svg xmlns="http://www.w3.org/2000/svg" width="512" height="512" viewBox="0 0 512 512"><path d="M56 96 H192 Q204 96 212 104 L236 128 H456 Q480 128 480 152 V416 Q480 440 456 440 H56 Q32 440 32 416 V120 Q32 96 56 96 Z" fill="#F6DC6F"/><path d="M56 96 H192 Q204 96 212 104 L236 128 H456 Q480 128 480 152 V416 Q480 440 456 440 H56 Q32 440 32 416 V120 Q32 96 56 96 Z" fill="#000000" fill-opacity="0.2"/></svg>',
    '<svg xmlns="http://www.w3.org/2000/svg" width="512" height="512" viewBox="0 0 512 512"><path d="M56 184 H456 Q480 184 480 208 V416 Q480 440 456 440 H56 Q32 440 32 416 V208 Q32 184 56 184 Z" fill="#F6DC6F"/></svg>',
    '<svg xmlns="http://www.w3.org/2000/svg" width="512" height="512" viewBox="0 0 512 512"><path d="M56 96 H192 Q204 96 212 104 L236 128 H456 Q480 128 480 152 V416 Q480 440 456 440 H56 Q32 440 32 416 V120 Q32 96 56 96 Z" fill="#F6DC6F"/><path d="M56 96 H192 Q204 96 212 104 L236 128 H456 Q480 128 480 152 V416 Q480 440 456 440 H56 Q32 440 32 416 V120 Q32 96 56 96 Z" fill="#000000" fill-opacity="0.2"/><path d="M56 184 H456 Q480 184 480 208 V416 Q480 440 456 440 H56 Q32 440 32 416 V208 Q32 184 56 184 Z" fill="#F6DC6F"/></svg>',
    '#F6DC6F', '246;220;111', '246;220;111');
