using System;

namespace LANTAVIA.Libraries
{
  /// <summary>
  /// The general assembly infos.
  /// </summary>
  public class CAssemblyInfo
  {
    // All assemblies shipped as part of DTM Master.
    public const String DtmMasterVersion = "1.20.0.6";

    // Common informations, currently identical with DTM Master.
    public const String Company = "LANTAVIA GmbH";
    public const String Copyright = "Copyright © LANTAVIA GmbH 2006-2017";
    public const String Product = "Classlibrary";
    public const String DTMMasterKeyFile = @"..\..\..\..\..\IKS_DTMMaster.snk";

    public const String CoreVersion = "1.20.0.6";
    public const String EventLogVersion = "1.20.0.6";
    public const String IpcNetVersion = "1.20.0.6";
    public const String ProcessModelVersion = "1.20.0.6";
    public const String VirtDatabaseVersion = "1.20.0.6";
    public const String MathParserVersion = "1.20.0.6";
    public const String SignatureVersion = "1.20.0.6";
    public const String PresentationVersion = "1.20.0.6";

    public const String CoreKeyFile = @"..\..\..\..\..\IKS_DTMMaster.snk";
    public const String EventLogKeyFile = @"..\..\..\..\..\IKS_DTMMaster.snk";
    public const String IpcNetKeyFile = @"..\..\..\..\..\IKS_DTMMaster.snk";
    public const String ProcessModelKeyFile = @"..\..\..\..\..\IKS_DTMMaster.snk";
    public const String VirtDatabaseKeyFile = @"..\..\..\..\..\IKS_DTMMaster.snk";
    public const String MathParserKeyFile = @"..\..\..\..\..\IKS_DTMMaster.snk";
    public const String SignatureKeyFile = @"..\..\..\..\..\IKS_DTMMaster.snk";
    public const String PresentationKeyFile = @"..\..\..\..\..\IKS_DTMMaster.snk";
  }
}
