// Replacement of the DevExpress WinForms suite over System.Windows.Forms (not the vendor's code):
// DevExpress.LookAndFeel and DevExpress.Skins - skin settings are kept, the controls draw in the
// plain Windows look.
using System;
using System.ComponentModel;
using System.Drawing;
using System.Reflection;

namespace DevExpress.LookAndFeel
{
    public enum LookAndFeelStyle { Flat, UltraFlat, Style3D, Office2003, WindowsXP, Skin }

    /// <summary>Skin settings of a control or of the application (Default).</summary>
    public class UserLookAndFeel
    {
        static readonly UserLookAndFeel sDefault = new UserLookAndFeel();
        string mSkinName; LookAndFeelStyle mStyle = LookAndFeelStyle.Skin;
        public static UserLookAndFeel Default => sDefault;
        public bool UseDefaultLookAndFeel { get; set; } = true;
        public string SkinName
        {
            get => UseDefaultLookAndFeel && this != sDefault ? sDefault.SkinName : mSkinName ?? "DevExpress Style";
            set => mSkinName = value;
        }
        public LookAndFeelStyle Style
        {
            get => UseDefaultLookAndFeel && this != sDefault ? sDefault.Style : mStyle;
            set => mStyle = value;
        }
    }

    /// <summary>The component setting the application's default skin.</summary>
    public class DefaultLookAndFeel : Component
    {
        public DefaultLookAndFeel() { }
        public DefaultLookAndFeel(IContainer container) : this() { container?.Add(this); }
        /// <summary>The application-wide settings.</summary>
        public UserLookAndFeel LookAndFeel => UserLookAndFeel.Default;
    }
}

namespace DevExpress.Skins
{
    using DevExpress.LookAndFeel;

    /// <summary>Named colours of a skin (the Windows system colours in this plain look).</summary>
    public class SkinColors
    {
        public Color GetColor(string name)
        {
            if (string.IsNullOrEmpty(name)) return Color.Empty;
            var p = typeof(SystemColors).GetProperty(name, BindingFlags.Public | BindingFlags.Static | BindingFlags.IgnoreCase);
            if (p != null) return (Color)p.GetValue(null, null);
            var c = Color.FromName(name);
            if (c.IsKnownColor) return c;
            if (name.IndexOf("Highlight", StringComparison.OrdinalIgnoreCase) >= 0) return SystemColors.GradientInactiveCaption;
            return Color.Empty;
        }
    }

    public class Skin
    {
        internal Skin(string name) { Name = name; }
        public string Name { get; }
        public SkinColors Colors { get; } = new SkinColors();
    }

    /// <summary>The common elements of skins.</summary>
    public static class CommonSkins
    {
        public static Skin GetSkin(UserLookAndFeel lookAndFeel) => new Skin(lookAndFeel?.SkinName ?? UserLookAndFeel.Default.SkinName);
    }
}
