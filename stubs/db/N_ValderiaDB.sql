-- Stand-in for N_ValderiaDB (DSN N_ValderiaDB), the version database of another product: the version
-- table NEAGWT checks. The version must equal the registry value HKCR\<RegistryPath>\Version read as
-- major.minor.build (DWORD 0x01000000 = '1.0.0'); scripts/setup-windows.sh writes that value.

CREATE TABLE [N9010_VERSIONTBL] (
    [N9010_VERSION] TEXT(20),
    [N9010_RELEASEDATE] DATETIME
);
INSERT INTO N9010_VERSIONTBL (N9010_VERSION,N9010_RELEASEDATE) VALUES ('1.0.0','2024-04-24 00:00:00.000');
