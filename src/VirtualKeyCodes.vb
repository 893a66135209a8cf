''' <summary>
''' Holds the Win32 virtual-key codes as Public Const Long values. Every value lies between &amp;H1
''' and &amp;HFE, so narrowing one to Integer, Short or Byte for a Win32 or Windows Forms call never
''' overflows. The Windows Forms Keys members for the same keys carry the same numbers, so
''' CType(VK_F5, Keys) equals Keys.F5. Several names share one value, so a number cannot be turned
''' back into a single unique name.
''' </summary>
Module VirtualKeyCodes

    ' VIRTUAL KEYS
    ' This module was simply generated from Pinvoke.net at
    ' http://www.pinvoke.net/default.aspx/Enums.VirtualKeyCodes

    Public Const VK_LBUTTON As Long = &H1L 'Left mouse button
    ''' <summary>
    ''' The mouse codes run left, right, cancel, middle, X1, X2. VK_CANCEL at &amp;H3 sits between
    ''' the right and middle buttons, so a loop over &amp;H1 to &amp;H6 that tests mouse buttons
    ''' also meets the Control-Break code.
    ''' </summary>
    Public Const VK_RBUTTON As Long = &H2L 'Right mouse button
    Public Const VK_CANCEL As Long = &H3L 'Control-break processing
    Public Const VK_MBUTTON As Long = &H4L 'Middle mouse button (three-button mouse)
    Public Const VK_XBUTTON1 As Long = &H5L 'Windows 2000/XP: X1 mouse button
    Public Const VK_XBUTTON2 As Long = &H6L 'Windows 2000/XP: X2 mouse button

    ' 0x07 : reserved

    Public Const VK_BACK As Long = &H8L 'BACKSPACE key
    ''' <summary>
    ''' Backspace &amp;H8 and Tab &amp;H9 equal the ASCII control characters for the same keys, as
    ''' do Enter (&amp;HD), Escape (&amp;H1B) and Space (&amp;H20).
    ''' </summary>
    Public Const VK_TAB As Long = &H9L 'TAB key

    ' 0x0A-0B : reserved

    Public Const VK_CLEAR As Long = &HCL 'CLEAR key
    Public Const VK_RETURN As Long = &HDL 'ENTER key

    ' 0x0E-0F : unassigned

    Public Const VK_SHIFT As Long = &H10L 'SHIFT key
    ''' <summary>
    ''' The generic SHIFT, CTRL and ALT codes stand for either physical key. The side-specific codes
    ''' from &amp;HA0 to &amp;HA5 are different numbers, so comparing a key against VK_SHIFT will
    ''' not match a value of VK_LSHIFT, and the reverse is also true.
    ''' </summary>
    Public Const VK_CONTROL As Long = &H11L 'CTRL key
    Public Const VK_MENU As Long = &H12L 'ALT key
    Public Const VK_PAUSE As Long = &H13L 'PAUSE key
    Public Const VK_CAPITAL As Long = &H14L 'CAPS LOCK key
    Public Const VK_KANA As Long = &H15L 'IME Kana mode
    ''' <summary>
    ''' VK_KANA, VK_HANGEUL and VK_HANGUL all hold &amp;H15, so in a Select Case that lists more
    ''' than one of them, only the first matching branch runs.
    ''' </summary>
    Public Const VK_HANGEUL As Long = &H15L 'IME Hanguel mode (maintained for compatibility use VK_HANGUL)
    Public Const VK_HANGUL As Long = &H15L 'IME Hangul mode

    ' 0x16 : unassigned

    Public Const VK_JUNJA As Long = &H17L 'IME Junja mode
    Public Const VK_FINAL As Long = &H18L 'IME final mode
    Public Const VK_HANJA As Long = &H19L 'IME Hanja mode
    Public Const VK_KANJI As Long = &H19L 'IME Kanji mode

    ' 0x1A : unassigned

    Public Const VK_ESCAPE As Long = &H1BL 'ESC key
    Public Const VK_CONVERT As Long = &H1CL 'IME convert
    Public Const VK_NONCONVERT As Long = &H1DL 'IME nonconvert
    Public Const VK_ACCEPT As Long = &H1EL 'IME accept
    Public Const VK_MODECHANGE As Long = &H1FL 'IME mode change request
    ''' <summary>
    ''' From VK_SPACE (&amp;H20) to VK_HELP (&amp;H2F) the navigation and editing keys form one
    ''' contiguous block. The arrows run left, up, right, down from &amp;H25, so VK_LEFT + 2 =
    ''' &amp;H27 = VK_RIGHT.
    ''' </summary>
    Public Const VK_SPACE As Long = &H20L 'SPACEBAR
    Public Const VK_PRIOR As Long = &H21L 'PAGE UP key
    Public Const VK_NEXT As Long = &H22L 'PAGE DOWN key
    Public Const VK_END As Long = &H23L 'END key
    Public Const VK_HOME As Long = &H24L 'HOME key
    Public Const VK_LEFT As Long = &H25L 'LEFT ARROW key
    Public Const VK_UP As Long = &H26L 'UP ARROW key
    Public Const VK_RIGHT As Long = &H27L 'RIGHT ARROW key
    Public Const VK_DOWN As Long = &H28L 'DOWN ARROW key
    Public Const VK_SELECT As Long = &H29L 'SELECT key
    Public Const VK_PRINT As Long = &H2AL 'PRINT key
    Public Const VK_EXECUTE As Long = &H2BL 'EXECUTE key
    Public Const VK_SNAPSHOT As Long = &H2CL 'PRINT SCREEN key
    Public Const VK_INSERT As Long = &H2DL 'INS key
    Public Const VK_DELETE As Long = &H2EL 'DEL key
    Public Const VK_HELP As Long = &H2FL 'HELP key
    ''' <summary>
    ''' The digit keys equal the ASCII codes of the characters "0" to "9", so the code for digit n
    ''' is VK_0 + n. For n = 7 that gives &amp;H30 + 7 = &amp;H37, which is VK_7, and AscW("7")
    ''' gives the same number.
    ''' </summary>
    Public Const VK_0 As Long = &H30L '0 key
    Public Const VK_1 As Long = &H31L '1 key
    Public Const VK_2 As Long = &H32L '2 key
    Public Const VK_3 As Long = &H33L '3 key
    Public Const VK_4 As Long = &H34L '4 key
    Public Const VK_5 As Long = &H35L '5 key
    Public Const VK_6 As Long = &H36L '6 key
    Public Const VK_7 As Long = &H37L '7 key
    Public Const VK_8 As Long = &H38L '8 key
    Public Const VK_9 As Long = &H39L '9 key

    ' 0x3A-40 : unassigned

    Public Const VK_A As Long = &H41L 'A key
    ''' <summary>
    ''' The letters follow VK_A (&amp;H41) in alphabetical order and equal the upper-case ASCII
    ''' codes, so AscW("B") = &amp;H42 = VK_B. A lower-case character must be upper-cased first,
    ''' because AscW("b") = &amp;H62, which is VK_NUMPAD2 and not B.
    ''' </summary>
    Public Const VK_B As Long = &H42L 'B key
    Public Const VK_C As Long = &H43L 'C key
    Public Const VK_D As Long = &H44L 'D key
    Public Const VK_E As Long = &H45L 'E key
    Public Const VK_F As Long = &H46L 'F key
    Public Const VK_G As Long = &H47L 'G key
    Public Const VK_H As Long = &H48L 'H key
    Public Const VK_I As Long = &H49L 'I key
    Public Const VK_J As Long = &H4AL 'J key
    Public Const VK_K As Long = &H4BL 'K key
    Public Const VK_L As Long = &H4CL 'L key
    Public Const VK_M As Long = &H4DL 'M key
    Public Const VK_N As Long = &H4EL 'N key
    Public Const VK_O As Long = &H4FL 'O key
    Public Const VK_P As Long = &H50L 'P key
    Public Const VK_Q As Long = &H51L 'Q key
    Public Const VK_R As Long = &H52L 'R key
    Public Const VK_S As Long = &H53L 'S key
    Public Const VK_T As Long = &H54L 'T key
    Public Const VK_U As Long = &H55L 'U key
    Public Const VK_V As Long = &H56L 'V key
    Public Const VK_W As Long = &H57L 'W key
    Public Const VK_X As Long = &H58L 'X key
    Public Const VK_Y As Long = &H59L 'Y key
    Public Const VK_Z As Long = &H5AL 'Z key
    Public Const VK_STARTKEY As Long = &H5BL 'Left Windows key (Microsoft Natural Keyboard)
    ''' <summary>
    ''' VK_STARTKEY and VK_LWIN are two names for &amp;H5B, just as VK_APPS and VK_CONTEXTKEY below
    ''' both hold &amp;H5D. Either name of a pair produces the same number.
    ''' </summary>
    Public Const VK_LWIN As Long = &H5BL 'Left Windows key (Microsoft Natural Keyboard)
    Public Const VK_RWIN As Long = &H5CL 'Right Windows key (Microsoft Natural Keyboard)
    Public Const VK_APPS As Long = &H5DL 'Applications key (Microsoft Natural Keyboard)
    Public Const VK_CONTEXTKEY As Long = &H5DL 'Applications key (Microsoft Natural Keyboard)

    ' 0x5E : reserved

    Public Const VK_SLEEP As Long = &H5FL 'Computer Sleep key
    ''' <summary>
    ''' The keypad digits have their own run starting at &amp;H60, separate from the top-row digits.
    ''' So VK_NUMPAD0 + 5 = &amp;H65 = VK_NUMPAD5, while VK_0 + 5 = &amp;H35, and a keystroke sent
    ''' with one set is a different key from the other.
    ''' </summary>
    Public Const VK_NUMPAD0 As Long = &H60L 'Numeric keypad 0 key
    Public Const VK_NUMPAD1 As Long = &H61L 'Numeric keypad 1 key
    Public Const VK_NUMPAD2 As Long = &H62L 'Numeric keypad 2 key
    Public Const VK_NUMPAD3 As Long = &H63L 'Numeric keypad 3 key
    Public Const VK_NUMPAD4 As Long = &H64L 'Numeric keypad 4 key
    Public Const VK_NUMPAD5 As Long = &H65L 'Numeric keypad 5 key
    Public Const VK_NUMPAD6 As Long = &H66L 'Numeric keypad 6 key
    Public Const VK_NUMPAD7 As Long = &H67L 'Numeric keypad 7 key
    Public Const VK_NUMPAD8 As Long = &H68L 'Numeric keypad 8 key
    Public Const VK_NUMPAD9 As Long = &H69L 'Numeric keypad 9 key
    Public Const VK_MULTIPLY As Long = &H6AL 'Multiply key
    Public Const VK_ADD As Long = &H6BL 'Add key
    Public Const VK_SEPARATOR As Long = &H6CL 'Separator key
    Public Const VK_SUBTRACT As Long = &H6DL 'Subtract key
    Public Const VK_DECIMAL As Long = &H6EL 'Decimal key
    Public Const VK_DIVIDE As Long = &H6FL 'Divide key
    ''' <summary>
    ''' Function key Fn has the code VK_F1 + (n - 1). For F13 that is &amp;H70 + 12 = &amp;H7C, and
    ''' the run continues unbroken across &amp;H7F to &amp;H80, ending at F24 = &amp;H87.
    ''' </summary>
    Public Const VK_F1 As Long = &H70L 'F1 key
    Public Const VK_F2 As Long = &H71L 'F2 key
    Public Const VK_F3 As Long = &H72L 'F3 key
    Public Const VK_F4 As Long = &H73L 'F4 key
    Public Const VK_F5 As Long = &H74L 'F5 key
    Public Const VK_F6 As Long = &H75L 'F6 key
    Public Const VK_F7 As Long = &H76L 'F7 key
    Public Const VK_F8 As Long = &H77L 'F8 key
    Public Const VK_F9 As Long = &H78L 'F9 key
    Public Const VK_F10 As Long = &H79L 'F10 key
    Public Const VK_F11 As Long = &H7AL 'F11 key
    Public Const VK_F12 As Long = &H7BL 'F12 key
    Public Const VK_F13 As Long = &H7CL 'F13 key
    Public Const VK_F14 As Long = &H7DL 'F14 key
    Public Const VK_F15 As Long = &H7EL 'F15 key
    Public Const VK_F16 As Long = &H7FL 'F16 key
    Public Const VK_F17 As Long = &H80L 'F17 key
    Public Const VK_F18 As Long = &H81L 'F18 key
    Public Const VK_F19 As Long = &H82L 'F19 key
    Public Const VK_F20 As Long = &H83L 'F20 key
    Public Const VK_F21 As Long = &H84L 'F21 key
    Public Const VK_F22 As Long = &H85L 'F22 key
    Public Const VK_F23 As Long = &H86L 'F23 key
    Public Const VK_F24 As Long = &H87L 'F24 key

    ' 0x88-8F : unassigned

    Public Const VK_NUMLOCK As Long = &H90L 'NUM LOCK key
    Public Const VK_SCROLL As Long = &H91L 'SCROLL LOCK key

    ' 0x92-96 : OEM specific

    Public Const VK_OEM_NEC_EQUAL As Long = &H92L 'Maintained for key on NEC 98 numpad
    ''' <summary>
    ''' VK_OEM_NEC_EQUAL and VK_OEM_FJ_JISHO share &amp;H92, so the name chosen does not change the
    ''' number sent.
    ''' </summary>
    Public Const VK_OEM_FJ_JISHO As Long = &H92L 'Maintained for key on Fujitsu keyboard
    Public Const VK_OEM_FJ_MASSHOU As Long = &H93L 'Maintained for key on Fujitsu keyboard
    Public Const VK_OEM_FJ_TOUROKU As Long = &H94L 'Maintained for key on Fujitsu keyboard
    Public Const VK_OEM_FJ_LOYA As Long = &H95L 'Maintained for key on Fujitsu keyboard
    Public Const VK_OEM_FJ_ROYA As Long = &H96L 'Maintained for key on Fujitsu keyboard

    ' 0x97-9F : unassigned

    Public Const VK_LSHIFT As Long = &HA0L 'Left SHIFT key
    ''' <summary>
    ''' The side-specific modifiers come in left/right pairs from &amp;HA0. The left code is even
    ''' and the right code is the next odd number, so for pair k (0 Shift, 1 Control, 2 Menu) the
    ''' left code is &amp;HA0 + 2*k and the right is &amp;HA1 + 2*k. For Menu that gives &amp;HA4
    ''' and &amp;HA5.
    ''' </summary>
    Public Const VK_RSHIFT As Long = &HA1L 'Right SHIFT key
    Public Const VK_LCONTROL As Long = &HA2L 'Left CONTROL key
    Public Const VK_RCONTROL As Long = &HA3L 'Right CONTROL key
    Public Const VK_LMENU As Long = &HA4L 'Left MENU key
    Public Const VK_RMENU As Long = &HA5L 'Right MENU key
    Public Const VK_BROWSER_BACK As Long = &HA6L 'Browser Back key
    Public Const VK_BROWSER_FORWARD As Long = &HA7L 'Browser Forward key
    Public Const VK_BROWSER_REFRESH As Long = &HA8L 'Browser Refresh key
    Public Const VK_BROWSER_STOP As Long = &HA9L 'Browser Stop key
    Public Const VK_BROWSER_SEARCH As Long = &HAAL 'Browser Search key 
    Public Const VK_BROWSER_FAVORITES As Long = &HABL 'Browser Favorites key
    Public Const VK_BROWSER_HOME As Long = &HACL 'Browser Start and Home key
    Public Const VK_VOLUME_MUTE As Long = &HADL 'Volume Mute key
    Public Const VK_VOLUME_DOWN As Long = &HAEL 'Volume Down key
    Public Const VK_VOLUME_UP As Long = &HAFL 'Volume Up key
    Public Const VK_MEDIA_NEXT_TRACK As Long = &HB0L 'Next Track key
    Public Const VK_MEDIA_PREV_TRACK As Long = &HB1L 'Previous Track key
    Public Const VK_MEDIA_STOP As Long = &HB2L 'Stop Media key
    Public Const VK_MEDIA_PLAY_PAUSE As Long = &HB3L 'Play/Pause Media key
    Public Const VK_LAUNCH_MAIL As Long = &HB4L 'Start Mail key
    Public Const VK_LAUNCH_MEDIA_SELECT As Long = &HB5L 'Select Media key
    Public Const VK_LAUNCH_APP1 As Long = &HB6L 'Start Application 1 key
    Public Const VK_LAUNCH_APP2 As Long = &HB7L 'Start Application 2 key

    ' 0xB8-B9 : reserved

    Public Const VK_OEM_1 As Long = &HBAL 'Used for miscellaneous characters; it can vary by keyboard.
    'Windows 2000/XP: For the US standard keyboard, the ';:' key
    Public Const VK_OEM_PLUS As Long = &HBBL 'Windows 2000/XP: For any country/region, the '+' key
    Public Const VK_OEM_COMMA As Long = &HBCL 'Windows 2000/XP: For any country/region, the ',' key
    Public Const VK_OEM_MINUS As Long = &HBDL 'Windows 2000/XP: For any country/region, the '-' key
    Public Const VK_OEM_PERIOD As Long = &HBEL 'Windows 2000/XP: For any country/region, the '.' key
    ''' <summary>
    ''' Unlike letters and digits, the punctuation keys do not match the ASCII codes of their
    ''' characters. VK_OEM_2 is &amp;HBF, while AscW("/") is &amp;H2F, which is VK_HELP, so a
    ''' punctuation character cannot be turned into a key code by AscW.
    ''' </summary>
    Public Const VK_OEM_2 As Long = &HBFL 'Used for miscellaneous characters; it can vary by keyboard.
    'Windows 2000/XP: For the US standard keyboard, the '/?' key
    Public Const VK_OEM_3 As Long = &HC0L 'Used for miscellaneous characters; it can vary by keyboard.
    'Windows 2000/XP: For the US standard keyboard, the '`~' key

    ' 0xC1-D7 : reserved

    ' 0xD8-DA : unassigned

    Public Const VK_OEM_4 As Long = &HDBL 'Used for miscellaneous characters; it can vary by keyboard.
    'Windows 2000/XP: For the US standard keyboard, the '[{' key
    Public Const VK_OEM_5 As Long = &HDCL 'Used for miscellaneous characters; it can vary by keyboard.
    'Windows 2000/XP: For the US standard keyboard, the '\|' key
    Public Const VK_OEM_6 As Long = &HDDL 'Used for miscellaneous characters; it can vary by keyboard.
    'Windows 2000/XP: For the US standard keyboard, the ']}' key
    Public Const VK_OEM_7 As Long = &HDEL 'Used for miscellaneous characters; it can vary by keyboard.
    'Windows 2000/XP: For the US standard keyboard, the 'single-quote/double-quote' key
    Public Const VK_OEM_8 As Long = &HDFL 'Used for miscellaneous characters; it can vary by keyboard.

    ' 0xE0 : reserved

    Public Const VK_ICO_F17 As Long = &HE0L 'Nokia/Ericsson definitions

    ' 0xE1 : OEM specific

    Public Const VK_OEM_AX As Long = &HE1L 'Windows 2000/XP: Either the angle bracket key or
    'the backslash key on the RT 102-key keyboard
    Public Const VK_ICO_F18 As Long = &HE1L 'Nokia/Ericsson definitions

    ' 0xE2 : OEM specific

    Public Const VK_OEM_102 As Long = &HE2L 'Windows 2000/XP: Either the angle bracket key or
    'the backslash key on the RT 102-key keyboard
    Public Const VK_OEM102 As Long = &HE2L 'Either the angle bracket key or
    'the backslash key on the RT 102-key keyboard

    ' 0xE3-E4 : OEM specific

    Public Const VK_ICO_HELP As Long = &HE3L 'Nokia/Ericsson definitions
    Public Const VK_ICO_00 As Long = &HE4L 'Nokia/Ericsson definitions

    Public Const VK_PROCESSKEY As Long = &HE5L 'IME PROCESS key

    ' 0xE6 : OEM specific

    Public Const VK_ICO_CLEAR As Long = &HE6L
    ''' <summary>
    ''' A window that receives a Unicode character injected by SendInput with KEYEVENTF_UNICODE sees
    ''' &amp;HE7 as the key code in WM_KEYDOWN and WM_KEYUP.
    ''' </summary>
    Public Const VK_PACKET As Long = &HE7L 'Windows 2000/XP: Used to pass Unicode characters
    'as if they were keystrokes. The #VK_PACKET key is the low word 
    'of a 32-bit Virtual Key value used for non-keyboard input methods. 
    'For more information, see Remark in KEYBDINPUT,
    'SendInput, WM_KEYDOWN, and WM_KEYUP

    ' 0xE8 : unassigned
    ' 0xE9-F5 : OEM specific

    Public Const VK_OEM_RESET As Long = &HE9L
    ''' <summary>
    ''' The OEM-specific codes carry no description, and their meaning depends on the keyboard
    ''' hardware. They are consecutive from VK_OEM_RESET at &amp;HE9 to VK_OEM_BACKTAB at &amp;HF5,
    ''' with &amp;HF1 held by two names.
    ''' </summary>
    Public Const VK_OEM_JUMP As Long = &HEAL
    Public Const VK_OEM_PA1 As Long = &HEBL
    Public Const VK_OEM_PA2 As Long = &HECL
    Public Const VK_OEM_PA3 As Long = &HEDL
    Public Const VK_OEM_WSCTRL As Long = &HEEL
    Public Const VK_OEM_CUSEL As Long = &HEFL
    Public Const VK_OEM_ATTN As Long = &HF0L
    Public Const VK_OEM_FINISH As Long = &HF1L
    Public Const VK_OEM_FINNISH As Long = &HF1L
    Public Const VK_OEM_COPY As Long = &HF2L
    Public Const VK_OEM_AUTO As Long = &HF3L
    Public Const VK_OEM_ENLW As Long = &HF4L
    Public Const VK_OEM_BACKTAB As Long = &HF5L
    Public Const VK_ATTN As Long = &HF6L 'Attn key
    Public Const VK_CRSEL As Long = &HF7L 'CrSel key
    Public Const VK_EXSEL As Long = &HF8L 'ExSel key
    Public Const VK_EREOF As Long = &HF9L 'Erase EOF key
    Public Const VK_PLAY As Long = &HFAL 'Play key
    Public Const VK_ZOOM As Long = &HFBL 'Zoom key
    Public Const VK_NONAME As Long = &HFCL 'Reserved 
    Public Const VK_PA1 As Long = &HFDL 'PA1 key
    ''' <summary>
    ''' VK_OEM_CLEAR at &amp;HFE is the highest value here, so CByte(VK_OEM_CLEAR) = 254 still fits
    ''' the Byte key parameter that keybd_event takes.
    ''' </summary>
    Public Const VK_OEM_CLEAR As Long = &HFEL 'Clear key


End Module
