-- Stand-in for VALNENIXJukyuusha (DSN VALNENIXJukyuusha), the second view of the recipient ledger: the
-- program re-reads there the row it picked from HCAJukyuusha, so both hold the same table and rows.
.read HCAJukyuusha.sql
