// Stand-in for AvalonDock, the WPF docking library that hosts a theme, which no registry here serves:
// only the member that a theme overrides. AvalonDock loads the ResourceDictionary at the URI it returns.
using System;

namespace Xceed.Wpf.AvalonDock.Themes
{
    public abstract class Theme
    {
        public abstract Uri GetResourceUri();
    }
}
