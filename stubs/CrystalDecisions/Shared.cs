// Stand-in for the report engine's CrystalDecisions.Shared namespace: only the types the report
// parts name.
namespace CrystalDecisions.Shared
{
    public interface IParameterField
    {
        string Name { get; }
    }

    /// <summary>
    /// Named only as the type whose assembly holds the toolbox bitmap.
    /// </summary>
    public class ExportOptions
    {
    }

    /// <summary>
    /// The request a cached report is asked for a cache key for.
    /// </summary>
    public class RequestContext
    {
    }
}
