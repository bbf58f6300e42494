/*
 * Checks that the theme's resource URI names a compiled dictionary inside the theme's own
 * assembly, by finding its lowercased .baml key among that assembly's generated resources.
 */
using System.Collections;
using System.IO;
using System.Linq;
using System.Resources;
using Xunit;

public class MonotoneThemeTests
{
    [Fact]
    public void Resource_uri_names_a_dictionary_that_the_theme_assembly_holds()
    {
        var theme = new MonotoneTheme.MonotoneTheme();
        string uri = theme.GetResourceUri().OriginalString;
        var assembly = theme.GetType().Assembly;
        // The expected prefix comes from the declaring assembly's name, so a URI pointing at
        // another assembly fails here.
        string prefix = "/" + assembly.GetName().Name + ";component/";
        Assert.StartsWith(prefix, uri);
        // WPF keeps a compiled .xaml as .baml in <AssemblyName>.g.resources, under its lowercased path.
        string part = Path.ChangeExtension(uri.Substring(prefix.Length), ".baml").ToLowerInvariant();
        using (var reader = new ResourceReader(assembly.GetManifestResourceStream(assembly.GetName().Name + ".g.resources")))
        {
            // Keys are compared exactly.
            Assert.Contains(part, reader.Cast<DictionaryEntry>().Select(entry => (string)entry.Key));
        }
    }
}
