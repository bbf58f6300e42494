/*
 * Gives AvalonDock a theme whose styles load from a XAML resource dictionary.
 */
using System;
using Xceed.Wpf.AvalonDock.Themes;

namespace MonotoneTheme
{
    public class MonotoneTheme
        : Theme
    {
        public override Uri GetResourceUri()
        {
            // The relative component URI resolves only within the MonotoneTheme assembly.
            return new Uri("/MonotoneTheme;component/Monotone.AvalonDock.xaml", UriKind.Relative);
        }
    }
}
