-- The readings that MainViewModel shows, through TempContext.
CREATE TABLE IF NOT EXISTS temps (
    id bigserial PRIMARY KEY,
    dataora timestamp NOT NULL,
    umidita double precision NOT NULL,
    temperatura double precision NOT NULL,
    pressione double precision NOT NULL,
    created_at timestamp NULL,
    updated_at timestamp NULL
);
