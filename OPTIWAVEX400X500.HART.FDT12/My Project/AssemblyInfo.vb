<Assembly: AssemblyCompany(CompanyProfiles.CompanyProfiles.AssemblyCompany)>
<Assembly: AssemblyCopyright(CompanyProfiles.CompanyProfiles.AssemblyCopyright)>
<Assembly: AssemblyVersion(LANTAVIA.Libraries.CAssemblyInfo.DtmMasterVersion)>
