using System;

/// <summary>
/// Stands for HttpRuntime.WebObjectActivator (.NET 4.7.2), which the generated page, control and
/// master classes read and which Mono 6.8's System.Web lacks: as in a site that sets none, there
/// is no activator and the classes make their controls themselves.
/// </summary>
public static class WebObjectActivatorStandIn
{
    public static IServiceProvider WebObjectActivator
    {
        get { return null; }
    }
}
