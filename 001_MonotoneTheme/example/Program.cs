using System;
using System.IO;
using System.Reflection;
using System.Resources;

// Does AvalonDock's part with the theme and no more: takes the theme's pack URI and finds the
// dictionary it names in that assembly's <AssemblyName>.g.resources, where WPF looks for it.
static class Program
{
    static int Main()
    {
        Uri uri = new MonotoneTheme.MonotoneTheme().GetResourceUri();
        Console.WriteLine(uri);
        // "/<assembly>;component/<path>.xaml" is kept as "<path>.baml", lowercased.
        string[] parts = uri.OriginalString.TrimStart('/').Split(new[] { ";component/" }, 2, StringSplitOptions.None);
        string part = Path.ChangeExtension(parts[1], ".baml").ToLowerInvariant();
        Assembly assembly = Assembly.Load(parts[0]);
        using (Stream resources = assembly.GetManifestResourceStream(parts[0] + ".g.resources"))
        {
            if (resources == null)
            {
                Console.WriteLine("no " + parts[0] + ".g.resources");
                return 1;
            }
            using (var reader = new ResourceReader(resources))
            {
                foreach (System.Collections.DictionaryEntry entry in reader)
                {
                    if ((string)entry.Key == part)
                    {
                        Console.WriteLine(part + ": " + ((Stream)entry.Value).Length + " bytes");
                        return 0;
                    }
                }
            }
        }
        Console.WriteLine("no " + part + " in " + parts[0]);
        return 1;
    }
}
