using System.Collections.Specialized;
using System.Configuration;

namespace SYBELIA.My
{
    /// <summary>The add-in's user-scoped settings (paths last used, tolerance, last chosen model elements).</summary>
    internal sealed partial class Settings : ApplicationSettingsBase
    {
        private static readonly Settings defaultInstance = (Settings)Synchronized(new Settings());

        public static Settings Default => defaultInstance;

        /// <summary>
        /// .NET saves a collection setting edited in place, Mono only one that was assigned (it keeps
        /// the text it read): assign LastChosenModelElements to itself so its edits are saved on Mono too.
        /// </summary>
        public override void Save()
        {
            LastChosenModelElements = LastChosenModelElements;
            base.Save();
        }

        [UserScopedSetting, DefaultSettingValue("")]
        public string APPDIR { get => (string)this[nameof(APPDIR)]; set => this[nameof(APPDIR)] = value; }

        [UserScopedSetting, DefaultSettingValue("")]
        public string SETUPPATH { get => (string)this[nameof(SETUPPATH)]; set => this[nameof(SETUPPATH)] = value; }

        [UserScopedSetting, DefaultSettingValue("")]
        public string SETUPTXTPATH { get => (string)this[nameof(SETUPTXTPATH)]; set => this[nameof(SETUPTXTPATH)] = value; }

        [UserScopedSetting, DefaultSettingValue("")]
        public string RECEQUIPPATH { get => (string)this[nameof(RECEQUIPPATH)]; set => this[nameof(RECEQUIPPATH)] = value; }

        [UserScopedSetting, DefaultSettingValue("")]
        public string RECEQUIPFILEPATH { get => (string)this[nameof(RECEQUIPFILEPATH)]; set => this[nameof(RECEQUIPFILEPATH)] = value; }

        [UserScopedSetting, DefaultSettingValue("")]
        public string EQUIPPATH { get => (string)this[nameof(EQUIPPATH)]; set => this[nameof(EQUIPPATH)] = value; }

        [UserScopedSetting, DefaultSettingValue("")]
        public string EXPORTPATH { get => (string)this[nameof(EXPORTPATH)]; set => this[nameof(EXPORTPATH)] = value; }

        [UserScopedSetting, DefaultSettingValue("")]
        public string EXPORTSTDASXMLPATH { get => (string)this[nameof(EXPORTSTDASXMLPATH)]; set => this[nameof(EXPORTSTDASXMLPATH)] = value; }

        [UserScopedSetting, DefaultSettingValue("")]
        public string CREATESLDPATH { get => (string)this[nameof(CREATESLDPATH)]; set => this[nameof(CREATESLDPATH)] = value; }

        [UserScopedSetting, DefaultSettingValue("")]
        public string EXPORTSLDPATH { get => (string)this[nameof(EXPORTSLDPATH)]; set => this[nameof(EXPORTSLDPATH)] = value; }

        /// <summary>Index into the XY tolerance combo (decimal places - 1).</summary>
        [UserScopedSetting, DefaultSettingValue("2")]
        public int XYTOLERANCE { get => (int)this[nameof(XYTOLERANCE)]; set => this[nameof(XYTOLERANCE)] = value; }

        /// <summary>Never null: an empty list until the user has checked model elements.</summary>
        [UserScopedSetting, DefaultSettingValue("<?xml version=\"1.0\" encoding=\"utf-16\"?>\r\n<ArrayOfString xmlns:xsi=\"http://www.w3.org/2001/XMLSchema-instance\" xmlns:xsd=\"http://www.w3.org/2001/XMLSchema\" />")]
        public StringCollection LastChosenModelElements
        {
            get => (StringCollection)this[nameof(LastChosenModelElements)] ?? (StringCollection)(this[nameof(LastChosenModelElements)] = new StringCollection());
            set => this[nameof(LastChosenModelElements)] = value;
        }
    }
}
