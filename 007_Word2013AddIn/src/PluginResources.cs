namespace PluginResources
{
    /// <summary>
    /// The add-in's shared resources (OfficeHelper imports this namespace); none is used yet.
    /// </summary>
    internal static class SharedResources
    {
    }
}
