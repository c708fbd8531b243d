-- StudentsReg.mdb in its plainest working form: the two tables that the data layer reads and
-- writes, with the types and sizes of its SQL and parameters, and the courses (no screen creates them).
CREATE TABLE Cursos (
    cursoID INTEGER PRIMARY KEY,
    cursoNome VARCHAR(100),
    cursoPreco DOUBLE
);

CREATE TABLE Estudantes (
    EstudanteID VARCHAR(5) PRIMARY KEY,
    cursoID INTEGER,
    estudanteNome VARCHAR(100),
    estudanteEndereco VARCHAR(100),
    estudanteTelefone VARCHAR(10),
    estudanteIdade INTEGER,
    estudantePago BOOLEAN,
    estudanteDataRegistro DATETIME
);

INSERT INTO Cursos (cursoID, cursoNome, cursoPreco) VALUES
    (1, 'Informática Básica', 450.00),
    (2, 'Inglês', 600.00),
    (3, 'Contabilidade', 850.50),
    (4, 'Programação', 1200.00);
